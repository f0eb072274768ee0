#Region "Option and imports"

Option Explicit On
Option Infer Off
Imports SOLTEREL.DB_Common
Imports SOLTEREL.CommonFunction
Imports SOLTEREL.Startup_Shutdown
Imports SOLTEREL.Common_ListItem
Imports System.Data.OleDb
Imports SOLTEREL.Error_Control
#End Region

''' <summary>
''' This code is used to import General Setup records to the currect church database. The import database and the host database must be of the same version database to import data at this time.
''' it appears that the main issue with importing from one churches database to another may be the fact that you need to be able to convert the fields to be able to successfully import from one churches database to another.
''' </summary>
Public Class Import_Data

    Private Sub Import_Data_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Dim Import_DB_Path As String
    Private Sub Import_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This is the path for opening the selected database.
        Import_DB_Path = Path & "Church" & Trim(Str(pass1)) & "\" & Family_DB
        'check if a database for the selected congregation exits
        If System.IO.File.Exists(Import_DB_Path) = False Then
            MsgBox("A church database is yet to be created in the church position you have just chosen, the program is unable to import any data", MsgBoxStyle.Information, Pc)
            ' pass1 is set to -1 before the form closes, so it no longer holds the chosen church
            ' position.
            pass1 = -1
            Close()
            Return
        End If
        open_import_DB() ' This is the way you opened the import database.
        Try

        Open_Import_Table("Qry_status_list")

        For qw As Integer = 0 To MaxRowSV ' Loops through the Status records of the import table.
            Status.Items.Add(View_data("Status", qw))
        Next qw

        Open_Import_Table("Qry_group_list")

        For qw As Integer = 0 To MaxRowSV
            Group.Items.Add(View_data("group1", qw))
        Next qw

        Open_Import_Table("Qry_ministry_list")

        For qw As Integer = 0 To MaxRowSV
            Ministry.Items.Add(View_data("ministry", qw))
        Next qw

        Open_Import_Table("Qry_flexi_list")

        For qw As Integer = 0 To MaxRowSV
            Dim flexi1 As String = View_data("Flexi", qw)
            Dim Flexi_id As Integer = View_data("Flexi_id", qw) 'This reads through the database to locate the current question.
            flexi.Items.Add(New ItemData(flexi1, Flexi_id))
        Next qw

        Open_Import_Table("Qry_flexi_Description_list")

        For qw As Integer = 0 To MaxRowSV
            Dim flexi1 As String = View_data("Flexi_Description", qw)
            Dim Flexi_id As Integer = View_data("Flexi_id", qw) ' This reads through the database to locate the current Description.
            Flexi_description.Items.Add(New ItemData(flexi1, Flexi_id))
        Next qw

        Open_Import_Table("Qry_individual_date_list")

        For qw As Integer = 0 To MaxRowSV
            In_date.Items.Add(View_data("date_description", qw))
        Next qw

        Open_Import_Table("Qry_family_group_list")

        For qw As Integer = 0 To MaxRowSV
            Fam_Group.Items.Add(View_data("group1", qw))
        Next qw

        Open_Import_Table("Qry_family_date_list")

        For qw As Integer = 0 To MaxRowSV
            Fam_Dates.Items.Add(View_data("date_description", qw))
        Next qw

        Open_Import_Table("Qry_title_list")

        For qw As Integer = 0 To MaxRowSV
            title.Items.Add(View_data("title", qw))
        Next qw

        Open_Import_Table("Qry_occupation_list")

        For qw As Integer = 0 To MaxRowSV
            Occupation.Items.Add(View_data("occupation", qw))
        Next qw

        Open_Import_Table("Qry_Medical_List")

        For qw As Integer = 0 To MaxRowSV
            Medical.Items.Add(View_data("Medical", qw))
        Next qw

        Open_Import_Table("Qry_Relationship_List")

        For qw As Integer = 0 To MaxRowSV
            Relationships.Items.Add(View_data("Relationship", qw))
        Next qw

        Open_Import_Table("Qry_suburb_list")

        For qw As Integer = 0 To MaxRowSV
            Dim Suburb1 As String = View_data("suburb", qw)
            Dim Post_code1 As String = View_data("postcode", qw) ' This reads through the database to locate the current answer.
            ' The load list shows the postcode first, for example "2000   Example".
            Dim Display_string As String = Post_code1 & "   " & Suburb1
            suburb.Items.Add(New ItemData4(Display_string, 0, Suburb1, Post_code1))
        Next qw


        ' All lists are filled while the database is open. Closing here also runs
        ' Crypt_Import_Database.
        Finally
            shut_down_import() 'This closes the import database.
        End Try

    End Sub

    ''' <summary>
    ''' This is the way you open the import database.
    ''' </summary>
    Private Sub open_import_DB()

        Try
            Import_DB = New OleDbConnection
            Import_DB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database Password=" & Db_password & ";Data Source=" & Import_DB_Path
            ' Decrypt_Import_Database runs inside this inner Try, so a failed file write or open
            ' is reported here with the reboot advice.
            Try
                Decrypt_Import_Database()
                Import_DB.Open()
            Catch ex As Exception
                Dim errstring As String = "Pastoral Care was unable to successfully startup in the Open Database Import. This could have occurred because of a unknown change on your computer. It is recommended that you reboot this computer before continuing."
                err("Family DB Startup Import", ex, errstring, -1)
            End Try

        Catch ex As Exception
            Startup_Error_Catch("Open Import Database", ex)
        End Try

    End Sub

    Private Sub shut_down_import()
        Import_DB.Close()
        Application.DoEvents()
        Import_DB.Dispose()
        Application.DoEvents()

        Crypt_Import_Database()
    End Sub

    ''' <summary>
    ''' This code is used to decrypt the import database as it is currently encrypted.
    ''' </summary>
    Private Sub Decrypt_Import_Database()

        If Developer_Edition = 0 Then On Error Resume Next
        Application.DoEvents()
        ' This writes straight into the import database file, so it must run before
        ' Import_DB.Open. Errors are ignored unless Developer_Edition is non-zero.
        FileOpen(1, Import_DB_Path, OpenMode.Binary, OpenAccess.Write, OpenShare.Default, -1)
        Dim Ko As String = "N"
        FilePut(1, Ko, 66)
        Ko = "`"
        FilePut(1, Ko, 82)
        FileClose(1)
    End Sub

    ''' <summary>
    ''' This code is used to reencrypt the database once leaving the system.
    ''' </summary>
    Private Sub Crypt_Import_Database()

        If Developer_Edition = 0 Then On Error Resume Next
        Application.DoEvents()
        ' Writes to the file must wait until the connection is closed and disposed, so this only
        ' runs from shut_down_import, after Dispose.
        FileOpen(2, Import_DB_Path, OpenMode.Binary, OpenAccess.Write, OpenShare.Default, -1)
        Dim Ko As String = "M"
        FilePut(2, Ko, 66)
        Ko = "'"
        FilePut(2, Ko, 82)
        FileClose(2)
    End Sub

    Private Sub Open_Import_Table(ByVal Table_Name As String)
        ' Every query is loaded into the table "QRY_1" of a fresh Dtset_S_V, which replaces the
        ' previous one. View_data reads only that table, so each list must be read in full before
        ' the next Open_Import_Table call.
        Dtset_S_V = Get_Table(Table_Name, "QRY_1") ' This is the syntax for the table called.
    End Sub

    ''' <summary>
    ''' This code is used to open up a table call and is used in the Import data subroutine.
    ''' </summary>
    ''' <param name="Sql1">Sql1 Is used to identify the select ccommand that is used to open up a certain code</param>
    ''' <param name="Ds_name">Ds_name Is used to the name identified in the program for the dataset opened </param>
    ''' <returns>This should return the dataset.</returns>
    Public Function Get_Table(Sql1 As String, Ds_name As String) As DataSet
        Dim Dt_Set As New DataSet
        Dim errstring As String
        Try
            ' A bare query name is wrapped, so "Qry_status_list" becomes "SELECT * FROM
            ' Qry_status_list;". Text that already starts with SELECT is used as it is.
            If Left1(Sql1, 6) <> "SELECT" Then Sql1 = "SELECT * FROM " & Sql1 & ";"
            dataAdapterV = New OleDbDataAdapter(Sql1, Import_DB)
            dataAdapterV.Fill(Dt_Set, Ds_name)
            ' An empty result gives -1, so the loops reading up to MaxRowSV add nothing for that
            ' list.
            MaxRowSV = Dt_Set.Tables(Ds_name).Rows.Count - 1
            dataAdapterV.Dispose()
            Return Dt_Set
        Catch ex As Exception
            errstring = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            err("Main conversion Launch", ex, errstring, 0)
            MaxRowSV = -1
            Return Dt_Set
        End Try

    End Function

    ''' <summary>
    ''' This sub routine is used to setup up search screen arrays
    ''' </summary>
    ''' <param name="Row_position">This is used to identify the rows to be searched.</param>
    ''' <param name="Column_Name">This is used to identify the columns to be searched.</param>
    Private Function View_data(ByVal Column_Name As String, ByVal Row_position As Integer) As Object

        ' Any casing of "NAME" is read through Given_Name instead of the column.
        If UCase(Column_Name) = "NAME" Then
            Return Given_Name("QRY_1", Row_position, Dtset_S_V) ' This is used to get the name used in the table.
        ElseIf Len(MNS(Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            Return Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
        Else
            Return Nothing
        End If

    End Function

    Private Sub Btn_Tag_all_Click(sender As Object, e As EventArgs) Handles Btn_Tag_all.Click

        set_checked(Status)
        set_checked(Group)
        set_checked(Ministry)
        set_checked(Medical)
        set_checked(Relationships)
        set_checked(In_date)
        set_checked(flexi)
        set_checked(Fam_Group)
        set_checked(Fam_Dates)
        set_checked(title)
        set_checked(Occupation)
        set_checked(suburb)

    End Sub

    ''' <summary>
    ''' Flexi_description is not included in Tag All because it is hidden.
    ''' </summary>
    Private Sub set_checked(list_box As CheckedListBox)

        For qwq As Integer = 0 To list_box.Items.Count - 1
            list_box.SetItemChecked(qwq, True)
        Next qwq

    End Sub

    Private Sub Btn_cancel_Click(sender As Object, e As EventArgs) Handles Btn_cancel.Click

        Close()

    End Sub

    Private Sub Btn_import_Click(sender As Object, e As EventArgs) Handles Btn_import.Click
        Dim No_records As Integer

        Try
            Dim check_value As Integer
            ' check_value stays 0 only when no list has a ticked entry.
            If check_if_anything_is_checked(Status) <> 0 Then check_value = -1
            If check_if_anything_is_checked(Group) <> 0 Then check_value = -1
            If check_if_anything_is_checked(Ministry) <> 0 Then check_value = -1
            If check_if_anything_is_checked(Fam_Group) <> 0 Then check_value = -1
            If check_if_anything_is_checked(title) <> 0 Then check_value = -1
            If check_if_anything_is_checked(Occupation) <> 0 Then check_value = -1
            If check_if_anything_is_checked(In_date) <> 0 Then check_value = -1
            If check_if_anything_is_checked(Fam_Dates) <> 0 Then check_value = -1
            If check_if_anything_is_checked(Medical) <> 0 Then check_value = -1
            If check_if_anything_is_checked(Relationships) <> 0 Then check_value = -1
            If check_if_anything_is_checked(flexi) <> 0 Then check_value = -1
            If check_if_anything_is_checked(suburb) <> 0 Then check_value = -1

            If check_value = 0 Then
                MsgBox("You are yet to choose any items for importing", MsgBoxStyle.Information, Pc)
                Return
            End If

            ' The third argument is the Global_pass1 slot flagged -1 when that list copies at
            ' least one entry. The slots are 0 Status, 1 Groups, 2 Ministry, 3 In_date, 4 Flexi, 5
            ' Fam_Group, 6 Fam_Date, 7 Title, 8 Occupation, 9 Suburb, 10 Medical and 11
            ' Relationship.
            export_list(Status, Family_Setup.Status, 0)

            ' The Groups target is a CheckedListBox, so the copied groups are added already
            ' ticked.
            export_checkedlist(Group, Family_Setup.Groups, 1)

            export_list(Ministry, Family_Setup.Ministry, 2)

            export_list(Medical, Family_Setup.Medical, 10)

            export_list(Relationships, Family_Setup.Relationship, 11)

            export_list(In_date, Family_Setup.In_Date, 3)

            export_list(Fam_Group, Family_Setup.Fm_Group, 5)

            export_list(Fam_Dates, Family_Setup.Fm_Date, 6)

            export_list(title, Family_Setup.Title_setup, 7)

            export_list(Occupation, Family_Setup.Occupation, 8)

            For qwr As Integer = 0 To suburb.CheckedItems.Count - 1
                Global_pass1(9) = -1
                Dim Post_code As String = CType(suburb.CheckedItems.Item(qwr), ItemData4).Value2
                Dim Suburb1 As String = CType(suburb.CheckedItems.Item(qwr), ItemData4).Value3
                ' The copied entry shows the suburb first and then the postcode, both trimmed and
                ' three spaces apart, for example "Example   2000".
                Dim Display_String1 As String = Trim(Suburb1) & "   " & Trim(Post_code)
                Family_Setup.Suburb.Items.Add(New ItemData4(Display_String1, 0, Trim(Post_code), Trim(Suburb1)))
            Next qwr

        Catch ex As Exception
            Dim app As String = ""
            err("Import area not including Flexi Descriptions", ex, app, 0)
        End Try


        Try
            ' Flexi_description is hidden and filled at load. When it has any rows, ticked flexi
            ' questions go through this path instead of export_list.
            If Flexi_description.Items.Count > 0 Then ' We need to export this differently at this time.
                If flexi.CheckedItems.Count > 0 Then Global_pass1(4) = -1
                For qw As Integer = 0 To flexi.CheckedItems.Count - 1
                    pass3 = 1
                    ' The id from the other database is not kept. Every copied flexi question
                    ' starts with 0.
                    Family_Setup.Flexi.Items.Add(New ItemData(flexi.CheckedItems(qw).ToString, 0))
                    ' The question is saved before its descriptions are added. The description
                    ' update runs only when at least one description matched.
                    Family_Setup.Import_save_flexi()
                    No_records = 0
                    For ewe As Integer = 0 To Flexi_description.Items.Count - 1
                        ' Both lists were loaded with Flexi_id as the second ItemData argument, so
                        ' this pairs each ticked question with its own descriptions.
                        If CType(Flexi_description.Items.Item(ewe), ItemData).Value1 = CType(flexi.CheckedItems.Item(qw), ItemData).Value1 Then
                            No_records = -1
                            Dim gh = Flexi_description.Items.Item(ewe).ToString
                            Family_Setup.Flexi_Description.Items.Add(New ItemData(Trim(gh), 0))
                        End If
                    Next ewe
                    If No_records = -1 Then
                        Family_Setup.import_update_flexi_description()
                    End If
                Next qw
            Else
                export_list(flexi, Family_Setup.Flexi, 4)
            End If
        Catch ex As Exception
            Dim app As String = "This area that caused the problem was the area importing the flexi description in the import area."
            err("Flexi Field Description", ex, app, 0)
        End Try

        ' Both import blocks catch their own errors, so a failure while copying the other lists
        ' still lets the flexi copy run, and the form always closes here.
        Close()

    End Sub

    Private Sub export_list(local_listbox As CheckedListBox, main_setup As ListBox, pos As Integer)

        For qwr As Integer = 0 To local_listbox.CheckedItems.Count - 1
            Global_pass1(pos) = -1
            ' Only the display text is copied, and each new entry starts with 0, not the other
            ' database's id.
            main_setup.Items.Add(New ItemData(local_listbox.CheckedItems.Item(qwr).ToString, 0))
        Next qwr

    End Sub

    Private Sub export_checkedlist(local_listbox As CheckedListBox, main_setup As CheckedListBox, pos As Integer)

        For qwr As Integer = 0 To local_listbox.CheckedItems.Count - 1
            Global_pass1(pos) = -1
            main_setup.Items.Add(New ItemData(local_listbox.CheckedItems.Item(qwr).ToString, 0), True)
        Next qwr

    End Sub

    Public Function check_if_anything_is_checked(list_box As CheckedListBox) As Integer
        ' The loop body runs only when something is ticked, so it returns -1 on the first ticked
        ' entry and 0 otherwise.
        For qwf As Integer = 0 To list_box.CheckedItems.Count - 1
            Return -1
        Next qwf
        Return 0
    End Function
End Class
