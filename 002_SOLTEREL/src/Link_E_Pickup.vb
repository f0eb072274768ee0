' Lets the user choose who may collect a student, using three checked lists on tabs: family
' members, people from the master table and offline visitors. On Shown the form builds the master
' list through a progress dialog and fills the visitor list. It then copies pass1, pass2 and pass3
' into fields and checks the existing links, through Student_Family_Setup for mode 1 and
' Vistor_On_Line_Setup otherwise. The ItemCheck handlers keep the create button's enabled state
' and the Change flag current, and the SelectedIndexChanged handlers keep one list highlighted at
' a time. Create Link removes all of the student's link rows and writes one row for each checked
' person, and sends a ☺-separated record when Cloud_Active is set.
Imports System.IO
Imports TXTextControl
Imports TXTextControl.ReferenceField
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.ServiceProcess
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.IO.Ports


Public Class Link_E_Pickup
    Dim Current_loaded_Student1_index As Integer = -1
    Dim Current_loaded_Student2_index As Integer = -1
    Dim Current_loaded_Student3_index As Integer = -1

    Dim Current_loaded_Class1_index As Integer = -1
    Dim Current_loaded_Class2_index As Integer = -1

    ''' <summary>
    ''' Last selected index seen in each of the three lists, with -1 meaning none. Each
    ''' SelectedIndexChanged handler compares against its value to ignore repeat events, and setting
    ''' it to -1 forces the next selection in that list to be handled.
    ''' </summary>
    Dim Current_loaded_Pickup1_index As Integer = -1
    Dim Current_loaded_Pickup2_index As Integer = -1
    Dim Current_loaded_Pickup3_index As Integer = -1

    ''' <summary>
    ''' Holds True (-1) after any check toggle. It is cleared when loading finishes in Shown and
    ''' when Create Link runs. Btn_Close offers to save only while it is True.
    ''' </summary>
    Dim Change As Integer
    Dim current_tab As Integer
    Dim Department_Memory As Integer
    ''' <summary>
    ''' Set to -1 by the first Shown event, so any later Shown returns without reloading the lists.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Stays False until tab 1 has been shown. While False, the setup routines switch to tab 1
    ''' briefly so the PC list's scroll position can be set.
    ''' </summary>
    Dim First_time_Tab As Integer
    ''' <summary>
    ''' Re-entry guard for the SelectedIndexChanged handlers. It is -1 while one handler clears the
    ''' other lists' selections, which stops their handlers from reacting.
    ''' </summary>
    Dim Changing_Select_Index As Integer

    Dim Student_load_Option As Integer
    Dim Student_load_Class_Filter As Integer
    Dim Student_load_No_pickups As Integer

    ''' <summary>
    ''' Copies of pass1, pass2 and pass3 taken in Shown. The properties dialogs later overwrite the
    ''' pass variables, so the rest of the form uses these fields instead.
    ''' </summary>
    Dim Student_id_in As Integer
    Dim person_id_in As Integer
    Dim Student_mode_in As Integer
    Dim Student_name As String

    ''' <summary>
    ''' One Common_Scaling call runs before InitializeComponent and one after the designer has built
    ''' the controls, and that order must be kept.
    ''' </summary>
    Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Clears the three filter-active flags and disposes each filter form whose matching _on flag
    ''' is -1. On Error Resume Next keeps a failed dispose from stopping the close.
    ''' </summary>
    Private Sub Sign_Add_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next

        Format_Filter_Active = 0
        Format_Filter_Tagging_Active = 0
        Format_Filter_More_Active = 0

        If Format_data_on = -1 Then Format_Filters_Data.Dispose()
        If Format_more_on = -1 Then Format_Filters_More.Dispose()
        If Format_filters_on = -1 Then Format_Filters.Dispose()
        If Format_tagging_on = -1 Then Format_Filters_Tagging.Dispose()

        Me.Dispose()

    End Sub
    ''' <summary>
    ''' PassA must already hold the student's name, because it becomes both the caption and the name
    ''' used in the closing message. pass17 starts at 0 and is set to True only after Create Link
    ''' has written its links.
    ''' </summary>
    Private Sub Sign_Add_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            Change_To_Arial_10_Font(Pickup_Family_File)
            Change_To_Arial_10_Font(Pickup_Visitor)
            Change_To_Arial_10_Font(Pickup_PC)

            LoadHelp(Me)
            Student_label.Text = "Pickups for " & PassA
            Student_name = PassA
            pass17 = 0
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Load", ex, "", 0)
        End Try
    End Sub

    Private Sub Sign_Add_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        LoadHelpKey(e, Tag)
    End Sub
    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_help.Click

        LoadHelpButton(Tag)
    End Sub

    ''' <summary>
    ''' When there are unsaved check changes, answering Yes runs Create Link. Create Link clears
    ''' Change and may close the form itself, and a failed or empty Create Link leaves the Me.Close
    ''' below to end the dialog.
    ''' </summary>
    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        If Change = True Then
            If MsgBox("Do you wish to attach the Pickup People selected before exiting?", vbQuestion + vbYesNo, Pc) = vbYes Then Btn_Create_Link.PerformClick()
        End If
        Me.Close()
    End Sub
    Private Sub Sign_Add_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' Shown can fire more than once, and only the first time loads the data.
            If loaded = -1 Then Exit Sub
            loaded = -1
            CursorBusy()
            Pickup_PC.Items.Clear()
            Format_Progress_Run = 1
            ' The sort flag is -1 only while the progress dialog builds Master_Table, and it is
            ' restored straight afterwards.
            Sort_Force_Indiviudal_Family_Order = -1
            Build_Master_Table_Progress.ShowDialog()
            Sort_Force_Indiviudal_Family_Order = 0
            If Master_Table.Rows.Count > 0 Then
                For cc = 0 To Master_Table.Rows.Count - 1
                    ' Each row shows columns 0 and 1 as the name and stores columns 2 and 3 as the
                    ' item's two values. Later code reads column 3 back with ListItemD2(...,2,...)
                    ' as the person id, and column 2 with index 1.
                    ListBuild2(Pickup_PC, Master_Table.Rows(cc).Item(0) & " " & Master_Table.Rows(cc).Item(1), Val(Master_Table.Rows(cc).Item(2)), Val(Master_Table.Rows(cc).Item(3)), -7)
                Next
            End If

            Pickup_Visitor.Items.Clear()
            Dim Tick As Integer

            ' Every offline visitor is listed by surname and given name, and the item's single
            ' value is Adult_id.
            OpenSV("Qry_Sign_Offline_Visitor_Pickup_Load_Names")
            For Tick = 0 To MaxRowSV
                ListBuild(Pickup_Visitor, ViewSV("Surname", Tick) & " " & ViewSV("Given", Tick), ViewSV("Adult_id", Tick))
            Next Tick

            ' These are read only after the lists are built, so the links loaded next can be
            ' checked against complete lists.
            Student_id_in = pass1
            person_id_in = pass2
            Student_mode_in = pass3

            ' Only mode 1 has a family tab to fill. In any other mode the family list is cleared,
            ' so a selection left on tab 0 is moved to tab 1.
            If Student_mode_in = 1 Then
                Student_Family_Setup()
            Else
                Vistor_On_Line_Setup(Student_id_in)
                If Pickup_Tab.SelectedIndex = 0 Then Pickup_Tab.SelectedIndex = 1
            End If

            ' Opens on the list that already holds checks. For example, with nothing checked in
            ' Family or PC and one visitor checked, tab 2 is shown. If Family has checks, the
            ' current tab is kept, and if nothing is checked and Family is empty, tab 1 is shown.
            If Pickup_Family_File.CheckedItems.Count = 0 Then
                If Pickup_PC.CheckedItems.Count = 0 Then
                    If Pickup_Visitor.CheckedItems.Count > 0 Then
                        Pickup_Tab.SelectedIndex = 2
                    Else
                        If Pickup_Family_File.Items.Count = 0 Then
                            Pickup_Tab.SelectedIndex = 1
                        End If
                    End If
                Else
                    Pickup_Tab.SelectedIndex = 1
                End If
            End If

            ' Loading the checks fires ItemCheck, which sets Change, so both the guard and Change
            ' are reset once loading is done.
            Changing_Select_Index = 0


            CursorFree()
            Change = 0
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Shown", ex, "", 0)
        End Try
    End Sub

    Sub load_Pickup_Visitors()

    End Sub

    Private Sub btn_filters_Parent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_filters_Parent.Click
        Try
            ' The value 55 is set only while the filter dialog is open.
            Hide_Format_Filters_process = 55
            Format_Filters.ShowDialog()
            Hide_Format_Filters_process = 0

            ' Shows the active icon when any of the three filter kinds is on.
            If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
                btn_filters_Parent.Image = My.Resources.filters_Small
            Else
                btn_filters_Parent.Image = My.Resources.filters_Small_Active
            End If

            ' The PC list is rebuilt under the new filters, so the stored selection index is
            ' cleared below.
            Pickup_PC.Items.Clear()
            Format_Progress_Run = 1
            Sort_Force_Indiviudal_Family_Order = -1
            Build_Master_Table_Progress.ShowDialog()
            Sort_Force_Indiviudal_Family_Order = 0
            If Master_Table.Rows.Count > 0 Then
                For cc = 0 To Master_Table.Rows.Count - 1
                    ListBuild2(Pickup_PC, Master_Table.Rows(cc).Item(0) & " " & Master_Table.Rows(cc).Item(1), Val(Master_Table.Rows(cc).Item(2)), Val(Master_Table.Rows(cc).Item(3)), -7)
                Next
            End If

            Current_loaded_Pickup2_index = -1
            ' Rebuilding the list lost its checks, so the student's existing links are loaded
            ' again.
            If Student_mode_in = 1 Then
                Student_Family_Setup()
            Else
                Vistor_On_Line_Setup(Student_id_in)
                If Pickup_Tab.SelectedIndex = 0 Then Pickup_Tab.SelectedIndex = 1
            End If

        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Pickup Filters", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Create_Link_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Create_Link.Click
        Try
            Dim Text As String = ""
            Dim Text2 As String = ""
            Dim Text3 As String = ""
            ' Cleared first, so that when Btn_Close calls this and the selection turns out to be
            ' empty, the close that follows asks no second question.
            Change = 0

            ' With nothing checked, this returns before any delete, so existing links survive.
            If Pickup_Family_File.CheckedItems.Count = 0 And Pickup_PC.CheckedItems.Count = 0 And Pickup_Visitor.CheckedItems.Count = 0 Then
                MsgBox("Please choose the pickup person for the student before continuing to create a link", vbInformation, Pc)
                Exit Sub
            End If

            Dim Student_mode As Integer = Student_mode_in
            Dim person_id As Integer = person_id_in
            Dim Student_id As Integer = Student_id_in

            ' The cloud record starts with 32, then mode, person id and student id, each joined by
            ' ☺. Each section then appends its own entries.
            If Cloud_Active = True Then
                Text3 = "32"
                Text3 = Text3 & "☺" & Student_mode
                Text3 = Text3 & "☺" & person_id
                Text3 = Text3 & "☺" & Student_id
            End If

            Dim Item_Index As Integer
            Dim Parent_id, Adult_ID As Integer
            Dim Contact_Mobile_Option As Integer
            Dim Contact_Mobile_Person_ID As Integer
            Dim Contact_Email_Option As Integer
            Dim Contact_Email_Person_ID As Integer

            ' Every existing link for this student is deleted from all four tables before the
            ' checked items are written back. An unchecked item therefore loses its link, and an
            ' empty selection never reaches this point. A failed delete is reported and nothing
            ' more is written.
            OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] Where [Student_id]=" & Student_id & ";")
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                SaveSE()
            End If

            OpenSE("SELECT * FROM [tbl_Sign_Link_pickup2] Where [Student_id]=" & Student_id & ";")
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                SaveSE()
            End If

            OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [Student_id]=" & Student_id & ";")
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                SaveSE()
            End If

            OpenSE("SELECT * FROM [tbl_Sign_Link_pickup4] Where [Student_id]=" & Student_id & ";")
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                SaveSE()
            End If


            'Checked Family
            For Each ListItem In Pickup_Family_File.CheckedItems
                ' The item's position is needed because the List helpers read values and
                ' descriptions by index.
                Item_Index = Pickup_Family_File.Items.IndexOf(ListItem)
                Parent_id = ListItemD2(Pickup_Family_File, 2, Item_Index)

                ' Text2 collects one name per line for the closing message.
                Text2 = Text2 & ListDesc(Pickup_Family_File, Item_Index) & Carriage_R
                ' An existing online parent row supplies Adult_id. Without one, a new Adult_id
                ' comes from get_unique_id with 89 and is saved along with the contact
                ' preferences. If the id can't be allocated, this person gets no link and no cloud
                ' entry.
                OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & Parent_id & ";")

                If MaxRowSE = -1 Then
                    Dim New_Code As Integer
                    If get_unique_id(New_Code, 89) = True Then
                        AddRowSE()
                        RowDataSE("person_id", Parent_id)
                        RowDataSE("Adult_id", New_Code)

                        Find_Sign_SmS_Mobile_Preffered(Parent_id, Contact_Mobile_Option, Contact_Mobile_Person_ID, Contact_Email_Option, Contact_Email_Person_ID)

                        RowDataSE("Contact_Mobile_Option", Contact_Mobile_Option)
                        RowDataSE("Contact_Mobile_Person_ID", Contact_Mobile_Person_ID)
                        RowDataSE("Contact_Email_Option", Contact_Email_Option)
                        RowDataSE("Contact_Email_Person_ID", Contact_Email_Person_ID)

                        UpdateRowSE()
                        SaveSE()

                        Adult_ID = New_Code
                    Else
                        Continue For
                    End If
                Else
                    Adult_ID = ViewSE("Adult_id", 0)
                End If

                ' Cloud entries from the Family and PC lists are pairs of person id and Adult_id.
                If Cloud_Active = True Then
                    Text3 = Text3 & "☺" & Parent_id & "☺" & Adult_ID
                End If

                ' People from the Family and PC lists go to pickup1 in mode 1 and to pickup3
                ' otherwise. Checking for the pair first keeps one Adult_id from being linked
                ' twice when it is reached from both lists.
                If Student_mode = 1 Then
                    OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Adult_ID & ";")
                Else
                    OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Adult_ID & ";")
                End If

                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("Student_id", Student_id)
                    RowDataSE("Adult_id", Adult_ID)
                    UpdateRowSE()
                    SaveSE()
                End If

            Next

            ' The Section1 and Section2 markers divide the cloud record into Family entries, PC
            ' entries and visitor entries.
            If Cloud_Active = True Then
                Text3 = Text3 & "☺" & "Section1"
            End If

            'Checked PC
            For Each ListItem In Pickup_PC.CheckedItems
                Item_Index = Pickup_PC.Items.IndexOf(ListItem)
                Parent_id = ListItemD2(Pickup_PC, 2, Item_Index)

                Text2 = Text2 & ListDesc(Pickup_PC, Item_Index) & Carriage_R

                OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & Parent_id & ";")

                If MaxRowSE = -1 Then
                    Dim New_Code As Integer
                    If get_unique_id(New_Code, 89) = True Then
                        AddRowSE()
                        RowDataSE("person_id", Parent_id)
                        RowDataSE("Adult_id", New_Code)

                        Find_Sign_SmS_Mobile_Preffered(Parent_id, Contact_Mobile_Option, Contact_Mobile_Person_ID, Contact_Email_Option, Contact_Email_Person_ID)

                        RowDataSE("Contact_Mobile_Option", Contact_Mobile_Option)
                        RowDataSE("Contact_Mobile_Person_ID", Contact_Mobile_Person_ID)
                        RowDataSE("Contact_Email_Option", Contact_Email_Option)
                        RowDataSE("Contact_Email_Person_ID", Contact_Email_Person_ID)

                        UpdateRowSE()
                        SaveSE()
                        Adult_ID = New_Code
                    Else
                        Continue For
                    End If
                Else
                    Adult_ID = ViewSE("Adult_id", 0)
                End If

                If Cloud_Active = True Then
                    Text3 = Text3 & "☺" & Parent_id & "☺" & Adult_ID
                End If

                If Student_mode = 1 Then
                    OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Adult_ID & ";")
                Else
                    OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Adult_ID & ";")
                End If

                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("Student_id", Student_id)
                    RowDataSE("Adult_id", Adult_ID)
                    UpdateRowSE()
                    SaveSE()
                End If

            Next

            If Cloud_Active = True Then
                Text3 = Text3 & "☺" & "Section2"
            End If

            'Checked Visitor
            For Each ListItem In Pickup_Visitor.CheckedItems
                Item_Index = Pickup_Visitor.Items.IndexOf(ListItem)
                ' A visitor item's only value is Adult_id itself, so no online parent row is
                ' looked up or created.
                Adult_ID = ListItemD(Pickup_Visitor, Item_Index)

                Text2 = Text2 & ListDesc(Pickup_Visitor, Item_Index) & Carriage_R
                If Cloud_Active = True Then
                    Text3 = Text3 & "☺" & Adult_ID
                End If

                ' Visitors go to pickup2 in mode 1 and to pickup4 otherwise. The pair check keeps
                ' one row for each pair.
                If Student_mode = 1 Then
                    OpenSE("SELECT * FROM [tbl_Sign_Link_pickup2] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Adult_ID & ";")
                Else
                    OpenSE("SELECT * FROM [tbl_Sign_Link_pickup4] Where [Student_id]=" & Student_id & " AND [Adult_Id]=" & Adult_ID & ";")
                End If

                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("Student_id", Student_id)
                    RowDataSE("Adult_id", Adult_ID)
                    UpdateRowSE()
                    SaveSE()
                End If

            Next

            ' The cloud record is sent once, after every table has been written.
            If Cloud_Active = True Then
                Create_Cloud_People_Record(Text3)

            End If
            pass17 = True
            Work_out_Closing_message(Text, Text2)
            Change = 0

            ' When Dont_Exit is ticked, the form stays open for further edits.
            If Dont_Exit.Checked = False Then
                Me.Close()
            End If

        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Btn Create", ex, "", 0)
        End Try

    End Sub
    Sub Work_out_Closing_message(ByVal Class_Name As String, ByVal Pickup_Name As String)
        ' Shows the student's name followed by the newline-separated names gathered in Create
        ' Link.
        MsgBox(Student_name & " will be picked up by..." & Carriage_R_D & Pickup_Name, vbInformation, Pc)
    End Sub


    ''' <summary>
    ''' Lists every living member of the family except the student, then checks the student's
    ''' existing online links in all three lists and restores the PC list's scroll position.
    ''' </summary>
    Sub Student_On_Line_Setup(ByVal family_id As Integer, ByVal person_id As Integer)
        Try
            Dim Member_Person_id As Integer
            Dim PC_Top_Index As Integer
            Dim Activate As Integer
            Dim Saved_Tab_Index As Integer

            Pickup_Family_File.Items.Clear()
            ' Str puts a leading space before positive numbers, and Trim removes it.
            OpenSV("SELECT * FROM [Qry_Registry_Connect_People] WHERE [surname_ID]=" & Trim(Str(family_id)) & ";")
            For cc = 0 To MaxRowSV
                Member_Person_id = ViewSV("Person_id", cc)
                If Member_Person_id <> person_id Then
                    ' Only rows with Decease equal to 0 are offered as pickups.
                    If ViewSV("Decease", cc) = 0 Then
                        ListBuild2(Pickup_Family_File, ViewSV("Surname", cc) & " " & ViewSV("Name", cc), family_id, Member_Person_id, -7)
                    End If
                End If

            Next


            ' Also returns PC_Top_Index. The code restores a scroll position only when that value
            ' is below 10000.
            Sign_Load_Student_Online_Pickup_Into_Listboxes(Student_id_in, PC_Top_Index, Pickup_Family_File, Pickup_PC, Pickup_Visitor)

            If PC_Top_Index < 10000 Then
                ' Only before tab 1 has first been shown, the form switches to tab 1, lets
                ' DoEvents process the switch, sets TopIndex and then switches back to the saved
                ' tab.
                If First_time_Tab = False Then
                    Activate = True
                    Saved_Tab_Index = Pickup_Tab.SelectedIndex
                    Pickup_Tab.SelectedIndex = 1
                End If
                Application.DoEvents()
                Pickup_PC.TopIndex = PC_Top_Index

                If Activate = True Then
                    Pickup_Tab.SelectedIndex = Saved_Tab_Index
                    ' Marks the tab as shown, so later calls go straight to setting TopIndex.
                    First_time_Tab = True
                End If
            End If

        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Student on line setup ", ex, "", 0)
        End Try

    End Sub

    Private Sub Btn_Family_File_Pickup_Properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Family_File_Pickup_Properties.Click
        ' Errors are ignored here, so a failed lookup or dialog just returns.
        On Error Resume Next
        If Pickup_Family_File.SelectedIndex > -1 Then
            ' pass1 gets the person id and pass2 the other stored value. This does not disturb the
            ' student ids, because Shown already copied them into fields.
            pass1 = ListItemD2(Pickup_Family_File, 2, -1)
            pass2 = ListItemD2(Pickup_Family_File, 1, -1)
            PassA = Find_Person_Name_Online(pass1)
            Property_Pickup_Online.ShowDialog()
        Else
            MsgBox("Please highlight a Pickup Person first before accessing the properties area.", vbInformation, Pc)
        End If
    End Sub

    Private Sub Btn_Pickup_From_DB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Pickup_From_DB.Click
        Try
            If Pickup_PC.SelectedIndex > -1 Then
                pass1 = ListItemD2(Pickup_PC, 2, -1)
                pass2 = ListItemD2(Pickup_PC, 1, -1)
                PassA = Find_Person_Name_Online(pass1)
                Property_Pickup_Online.ShowDialog()
            Else
                MsgBox("Please highlight a Pickup Person first before accessing the properties area.", vbInformation, Pc)
            End If
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Pickup from DB", ex, "", 0)
        End Try
    End Sub

    Private Sub Pickup_Family_File_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Pickup_Family_File.ItemCheck
        Dim count As Integer
        count = Pickup_Family_File.CheckedItems.Count

        ' ItemCheck fires before the state changes, so CheckedItems still shows the old state. An
        ' item being unchecked is subtracted, and an item being checked is counted through
        ' NewValue. For example, unchecking the only checked item gives 1 - 1 = 0, and with
        ' nothing checked in the other lists the button is disabled.
        If e.CurrentValue = CheckState.Checked Then count -= 1

        If count > 0 Or e.NewValue = CheckState.Checked Or Pickup_Visitor.CheckedItems.Count > 0 Or Pickup_PC.CheckedItems.Count > 0 Then
            Btn_Create_Link.Enabled = True
        Else
            Btn_Create_Link.Enabled = False
        End If
        Change = True
    End Sub
    ''' <summary>Mode 1: loads the student's own family into the Family File tab. If the person row is missing, no
    ''' family list is built.</summary>
    Sub Student_Family_Setup()
        Dim Family As Integer
        OpenSV("SELECT * FROM [tbl_People] Where [person_id]=" & person_id_in & ";")
        If MaxRowSV > -1 Then
            Family = ViewSV("Surname_id", 0)
            ' Passing the student's own person id leaves the student out of the family list.
            Student_On_Line_Setup(Family, person_id_in)
        End If
    End Sub

    ''' <summary>
    ''' Fills the PC and visitor lists from the student's offline links. The family list is emptied
    ''' because this mode has no family, and the scroll position is restored in the same way as the
    ''' online setup.
    ''' </summary>
    Sub Vistor_On_Line_Setup(ByVal Student_id As Integer)
        Try
            Dim PC_Top_Index As Integer
            Dim Activate As Integer
            Dim Saved_Tab_Index As Integer

            Pickup_Family_File.Items.Clear()
            Sign_Load_Student_Offline_Pickup_Into_Listboxes(Student_id, PC_Top_Index, Pickup_PC, Pickup_Visitor)

            If PC_Top_Index < 10000 Then
                If First_time_Tab = False Then
                    Activate = True
                    Saved_Tab_Index = Pickup_Tab.SelectedIndex
                    Pickup_Tab.SelectedIndex = 1
                End If
                Application.DoEvents()
                Pickup_PC.TopIndex = PC_Top_Index

                If Activate = True Then
                    Pickup_Tab.SelectedIndex = Saved_Tab_Index
                    First_time_Tab = True
                End If
            End If
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Visitor online setup", ex, "", 0)
        End Try
    End Sub

    Private Sub Pickup_Visitor_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Pickup_Visitor.ItemCheck

        Dim count As Integer
        count = Pickup_Visitor.CheckedItems.Count

        ' Same adjustment as in the family list, because the check state has not changed yet.
        If e.CurrentValue = CheckState.Checked Then count -= 1

        If count > 0 Or e.NewValue = CheckState.Checked Or Pickup_Family_File.CheckedItems.Count > 0 Or Pickup_PC.CheckedItems.Count > 0 Then
            Btn_Create_Link.Enabled = True
        Else
            Btn_Create_Link.Enabled = False
        End If
        Change = True
    End Sub

    Private Sub Pickup_Visitor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pickup_Visitor.SelectedIndexChanged
        ' Highlighting a visitor clears the highlight in the other two lists and leaves only the
        ' visitor panel enabled. The guard stops the other lists' handlers from reacting while
        ' they are cleared.
        If Current_loaded_Pickup3_index <> Pickup_Visitor.SelectedIndex Then
            Current_loaded_Pickup3_index = Pickup_Visitor.SelectedIndex

            If Changing_Select_Index <> -1 Then
                Changing_Select_Index = -1
                Pickup_Family_File.SelectedIndex = -1
                Pickup_PC.SelectedIndex = -1

                Current_loaded_Pickup1_index = -1
                Current_loaded_Pickup2_index = -1

                Panel_Pickup_Family_File.Enabled = False
                Panel_Pickup_Visitors.Enabled = True
                Panel_Pickup_PC.Enabled = False
                Changing_Select_Index = 0
            End If
        End If
    End Sub

    Private Sub Pickup_PC_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Pickup_PC.ItemCheck

        Dim count As Integer
        count = Pickup_PC.CheckedItems.Count

        If e.CurrentValue = CheckState.Checked Then count -= 1

        If count > 0 Or e.NewValue = CheckState.Checked Or Pickup_Family_File.CheckedItems.Count > 0 Or Pickup_Visitor.CheckedItems.Count > 0 Then
            Btn_Create_Link.Enabled = True
        Else
            Btn_Create_Link.Enabled = False
        End If

        ' If the person just checked is also in the Family list, the Family item is checked
        ' instead and this check is cancelled through e.NewValue. Checking the Family item fires
        ' its own ItemCheck, which keeps the button enabled.
        If e.NewValue = CheckState.Checked Then
            Dim Person_id As Integer = ListItemD2(Pickup_PC, 2, -1)
            For cc = 0 To Pickup_Family_File.Items.Count - 1
                If Person_id = ListItemD2(Pickup_Family_File, 2, cc) Then
                    MsgBox("The selected person you have just tagged is in the list on the Tab above in the family file, this person will be tagged in that list", vbInformation, Pc)
                    Pickup_Family_File.SetItemChecked(cc, True)
                    e.NewValue = CheckState.Unchecked
                    Exit For
                End If
            Next

        End If

        Change = True
    End Sub

    Private Sub Pickup_PC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pickup_PC.SelectedIndexChanged

        ' Highlighting a PC item clears the other two lists and leaves only the PC panel enabled,
        ' under the same guard as the visitor list.
        If Current_loaded_Pickup2_index <> Pickup_PC.SelectedIndex Then
            Current_loaded_Pickup2_index = Pickup_PC.SelectedIndex

            If Changing_Select_Index <> -1 Then
                Changing_Select_Index = -1
                Pickup_Family_File.SelectedIndex = -1
                Pickup_Visitor.SelectedIndex = -1

                Current_loaded_Pickup1_index = -1
                Current_loaded_Pickup3_index = -1

                Panel_Pickup_Family_File.Enabled = False
                Panel_Pickup_Visitors.Enabled = False
                Panel_Pickup_PC.Enabled = True
                Changing_Select_Index = 0
            End If
        End If
    End Sub
    Private Sub Btn_Visitor_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Visitor_Add.Click
        On Error Resume Next
        ' pass3 is 0 and pass2 is 1 before the dialog opens. When pass3 comes back True, PassA and
        ' pass1 hold the new visitor's name and Adult_id.
        pass3 = 0
        pass2 = 1
        New_Offline_Pickup_Id = -1
        Property_Pickup_Offline.ShowDialog()

        If pass3 = True Then
            ListBuild(Pickup_Visitor, PassA, pass1)
            ' Moves the new visitor from the end to the top. With 5 items, the new one is added at
            ' index 5, a copy is inserted at 0 to make 7 items, and removing index 6 leaves 6
            ' items with the new visitor first and checked.
            If Pickup_Visitor.Items.Count > 1 Then
                Dim from As Integer = 0
                Pickup_Visitor.SelectedIndex = Pickup_Visitor.Items.Count - 1
                Pickup_Visitor.Items.Insert(from, Pickup_Visitor.SelectedItem)
                Pickup_Visitor.Items.RemoveAt(Pickup_Visitor.Items.Count - 1)
                Pickup_Visitor.SelectedIndex = from
                Pickup_Visitor.SetItemChecked(from, True)
            Else
                Pickup_Visitor.SelectedIndex = 0
                Pickup_Visitor.SetItemChecked(0, True)
            End If
            Panel_Pickup_Visitors.Enabled = True
        End If

        ' When the dialog reports an id, the matching item is selected and scrolled into view. The
        ' tracker is reset so the selection handler still runs.
        If New_Offline_Pickup_Id > -1 Then
            For cc = 0 To Pickup_Visitor.Items.Count - 1
                If ListItemD(Pickup_Visitor, cc) = New_Offline_Pickup_Id Then
                    Current_loaded_Pickup3_index = -1
                    Pickup_Visitor.SelectedIndex = cc
                    Pickup_Visitor.TopIndex = cc
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub Btn_Visitor_Properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Visitor_Properties.Click
        Try
            If Pickup_Visitor.SelectedIndex > -1 Then
                Dim name As String
                Dim surname As String
                Dim Row As Integer
                ' Reads the selected visitor's Adult_id. Row is never assigned, so the name comes
                ' from the first returned row.
                pass1 = ListItemD(Pickup_Visitor, -1)

                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Adult_Id]=" & pass1 & ";")
                If MaxRowSV > -1 Then
                    name = ViewSV("Given", Row)
                    surname = ViewSV("Surname", Row)
                Else
                    MsgBox("This record no longer exists", vbInformation, Pc)
                    Exit Sub
                End If

                PassA = name & " " & surname

                pass2 = 0
                pass3 = 0
                ' The change-tracking calls bracket the dialog. Afterwards, a deleted or renamed
                ' visitor causes the visitor list and the student's links to be reloaded, and the
                ' visitor list's position is saved before the reload and restored after it.
                CRN_Activate_Change(0)
                Property_Pickup_Offline.ShowDialog()
                CRN_Deactivate_Change(0)

                If CRM_Pickup_Delete_Change = -1 Or CRM_Pickup_Offline_Name_Change = True Then
                    Find_Visiting_Pickup_File_Position(Pickup_Visitor)
                    Load_Visiting_Pickup(Pickup_Visitor)
                    If Student_mode_in = 1 Then
                        Student_Family_Setup()
                    Else
                        Vistor_On_Line_Setup(Student_id_in)
                    End If
                    Return_Pickup_Visitor_Position(Pickup_Visitor)
                End If
            Else
                MsgBox("Please select a Pickup Person Visitor first before accessing the properties area.", vbInformation, Pc)
            End If
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link visitor properties", ex, "", 0)
        End Try
    End Sub

    Private Sub Sign_Link_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged

    End Sub

    ''' <summary>
    ''' After confirmation, deletes the visitor's offline record and any portrait file
    ''' SnP_&lt;Adult_id&gt;.jpg under Portrait_Path, then removes the item. The panel is disabled
    ''' because nothing is selected any more.
    ''' </summary>
    Private Sub Btn_Visitor_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Visitor_Delete.Click
        Try
            If Pickup_Visitor.SelectedIndex > -1 Then
                Dim Person_name As String = Pickup_Visitor.Items.Item(Pickup_Visitor.SelectedIndex).ToString
                Dim Result As Integer

                Result = MsgBox("Please confirm you wish to remove the visitor " & Person_name, vbCritical + vbYesNo, Pc)
                If Result = vbNo Then Exit Sub

                Dim Adult_ID As Integer = ListItemD(Pickup_Visitor, -1)

                OpenSE("SELECT * FROM [Tbl_Sign_Parent_Offline] WHERE [adult_id] =" & Adult_ID & ";")

                DeleteAllRowsSE()
                SaveSE()

                If System.IO.File.Exists(Portrait_Path & "SnP_" & Adult_ID & ".jpg") = True Then System.IO.File.Delete(Portrait_Path & "SnP_" & Adult_ID & ".jpg")

                Pickup_Visitor.Items.RemoveAt(Pickup_Visitor.SelectedIndex)
                Panel_Pickup_Visitors.Enabled = False
                MsgBox(Person_name & " has been removed", vbInformation, Pc)
            End If
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Visitor delete", ex, "", 0)
        End Try
    End Sub

    Private Sub Pickup_Tab_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pickup_Tab.SelectedIndexChanged
        ' Once tab 1 has been seen, the setup routines no longer switch to it to set the scroll
        ' position.
        If Pickup_Tab.SelectedIndex = 1 Then
            First_time_Tab = True
        End If
    End Sub
    ''' <summary>
    ''' Runs only while Tab3_Select is ticked. When the Family list has items, the first list
    ''' holding checks, in Family, PC, Visitor order, is shown, or Family if none has checks.
    ''' Otherwise PC or Visitor is shown by their checks, falling back to tab 1.
    ''' </summary>
    Sub Reset_Step3()
        On Error Resume Next
        If Tab3_Select.Checked = True Then
            If Pickup_Family_File.Items.Count > 0 Then
                If Pickup_Family_File.CheckedItems.Count > 0 Then
                    Pickup_Tab.SelectedIndex = 0
                ElseIf Pickup_PC.CheckedItems.Count > 0 Then
                    Pickup_Tab.SelectedIndex = 1
                ElseIf Pickup_Visitor.CheckedItems.Count > 0 Then
                    Pickup_Tab.SelectedIndex = 2
                ElseIf Pickup_Family_File.Items.Count > 0 Then
                    Pickup_Tab.SelectedIndex = 0
                Else
                    Pickup_Tab.SelectedIndex = 1
                End If
            ElseIf Pickup_PC.CheckedItems.Count > 0 Then
                Pickup_Tab.SelectedIndex = 1
            ElseIf Pickup_Visitor.CheckedItems.Count > 0 Then
                Pickup_Tab.SelectedIndex = 2
            Else
                Pickup_Tab.SelectedIndex = 1
            End If
        End If
    End Sub

    Private Sub Pickup_Family_File_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pickup_Family_File.SelectedIndexChanged
        ' Highlighting a Family item clears the other lists, enables the Family properties button
        ' and leaves only the Family panel enabled, under the same guard as the other lists.
        If Current_loaded_Pickup1_index <> Pickup_Family_File.SelectedIndex Then
            Current_loaded_Pickup1_index = Pickup_Family_File.SelectedIndex

            If Changing_Select_Index <> -1 Then
                Changing_Select_Index = -1
                Pickup_Visitor.SelectedIndex = -1
                Pickup_PC.SelectedIndex = -1

                Current_loaded_Pickup2_index = -1
                Current_loaded_Pickup3_index = -1

                Btn_Family_File_Pickup_Properties.Enabled = True

                Panel_Pickup_Family_File.Enabled = True
                Panel_Pickup_Visitors.Enabled = False
                Panel_Pickup_PC.Enabled = False
                Changing_Select_Index = 0
            End If
        End If
    End Sub

End Class
