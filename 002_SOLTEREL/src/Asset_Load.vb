' Runs a modal filter dialog for loading assets: on first load it fills the category, status and
' location checklists from three list queries and restores the image-size choice from a small
' settings file. Pressing Load turns the checked items, enabled date ranges and four search boxes
' into shared globals, PassA holding an AND-joined filter expression and PassB to PassE the
' upper-cased search texts, then sets pass1 to 0 and closes; Cancel sets pass1 to -1 instead. The
' loaded field gates the handlers: it stays 0 until the form is first shown, so check changes made
' while restoring state do not rewrite the settings file, and becomes -1 afterwards so a later
' Load event does not rebuild the lists.
Imports System.IO
Public Class Asset_Load
    ''' <summary>
    ''' 0 until Shown first fires, then -1 for the rest of this instance's life; read by the Load
    ''' handler and by the image-option handlers.
    ''' </summary>
    Dim loaded As Integer

    'FORM CLOSING CONTROL
    Private Sub Load_Borrow_Return_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Key presses are passed to Help_Setup together with the form's Tag, the same Tag the help
    ''' button uses.
    ''' </summary>
    Private Sub Load_Borrow_Return_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Tag)
    End Sub

    ''' <summary>
    ''' Common_scaling is called once before and once after InitializeComponent; the order is kept
    ''' so the second call sees the controls the designer code creates.
    ''' </summary>
    Public Sub New()
        'SCALING CONTROL (BEFORE AND AFTER)
        Common_scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Common_scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Load_Borrow_Return_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim x As Integer

        ' Everything below is skipped once loaded is -1, so checks and search texts left from an
        ' earlier showing of this instance survive.
        Try
            'Ver 2.48
            If loaded = -1 Then Exit Sub
            Common_scaling.Change_To_Arial_10_Font(Category)
            Common_scaling.Change_To_Arial_10_Font(Status)
            Common_scaling.Change_To_Arial_10_Font(Asset_location)
            Help_Setup.LoadHelp(Me)

            'Ver 2.7.0
            Category.Items.Clear()
            Status.Items.Clear()
            Asset_location.Items.Clear()

            ' Each OpenSV call refills the shared single-view buffer read through ViewSV and
            ' MaxRowSV, so each loop must finish before the next query opens; ListBuild pairs the
            ' display column with its id column for every row.
            DB_Family_View_Single.OpenSV("Qry_Asset_Category_List")
            For J = 0 To MaxRowSV
                CommonClass.ListBuild(Category, ViewSV("Category", J), ViewSV("Category_id", J))
            Next
            DB_Family_View_Single.OpenSV("Qry_Asset_Status_List")
            For J = 0 To MaxRowSV
                CommonClass.ListBuild(Status, ViewSV("Status", J), ViewSV("Status_id", J))
            Next
            DB_Family_View_Single.OpenSV("Qry_Asset_Location_List")
            For J = 0 To MaxRowSV
                CommonClass.ListBuild(Asset_location, ViewSV("Location", J), ViewSV("Location_id", J))
            Next

            'Ver 2.7.0
            If File.Exists(local_setting_path + "Asset_Load.dat") Then
                ' The file holds one line, the size code 1, 2 or 3, and its presence alone means
                ' images were left on, so load_Image is checked whatever the code. Val gives 0 for
                ' an unreadable line, which matches no case and leaves the radio buttons as
                ' designed.
                Dim InputFile As StreamReader = New StreamReader(local_setting_path + "Asset_Load.dat")
                x = Val(InputFile.ReadLine())
                InputFile.Close()
                InputFile.Dispose()
                load_Image.Checked = True
                Select Case x
                    Case 1
                        R_small.Checked = True
                    Case 2
                        R_Medium.Checked = True
                    Case 3
                        R_Large.Checked = True
                End Select
                Panel1.Enabled = True
            Else
                'Ver 2.7.0
                If current_loaded_church < 8 Then
                    ' With no file and current_loaded_church below 8, images were last turned off,
                    ' so the size options are disabled; at 8 or above the handlers never write the
                    ' file, so that branch gives images on at medium size.
                    Panel1.Enabled = False
                Else
                    load_Image.Checked = True
                    Panel1.Enabled = True
                    R_Medium.Checked = True
                End If
            End If
        Catch ex As Exception
            ' A failure while filling the lists is reported through err and the form still opens
            ' with whatever was loaded.
            Dim st As String = ""
            err("Load Asset Load", ex, st, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the filter string and search globals from the form's state, saves the image choice,
    ''' then closes; on an exception err reports it and the form stays open.
    ''' </summary>
    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click
        Dim ListA As String
        Dim st As String
        Dim count As Integer
        Dim category_filter As String
        Dim status_filter As String
        Dim location_filter As String
        Dim date_from As String
        Dim date_to As String
        Dim added_date As String
        Dim acquisition_date As String
        Dim warranty_date As String
        Dim compiance_date As String
        Try
            'Creating a string of filters from the checklist
            ListA = ""
            ' Checked items become one bracketed OR group, for example ids 3 and 5 give
            ' "([category_id]=3 OR [Category_id]=5)"; with nothing checked the group stays empty
            ' and is left out of the filter entirely.
            For I = 0 To Category.Items.Count - 1
                If Category.GetItemChecked(I) Then
                    If Len(ListA) = 0 Then
                        ListA = ListA + "([category_id]=" & (CommonClass.ListItemD(Category, I))
                        count = -1
                    Else
                        ListA = ListA + " OR [Category_id]=" & (CommonClass.ListItemD(Category, I))
                    End If
                End If
            Next
            ' count is set to -1 only when a group gets its first term, which is what tells this
            ' step to add the closing bracket; resetting it to 0 keeps the next group from closing
            ' a bracket it never opened.
            If count = -1 Then
                ListA = ListA + ")"
                count = 0
            End If
            category_filter = ListA

            'Building the Status filters
            ListA = ""
            For I = 0 To Status.Items.Count - 1
                If Status.GetItemChecked(I) Then
                    If Len(ListA) = 0 Then
                        'Ver 2.8.0
                        ListA = ListA + "([status_id]=" & (CommonClass.ListItemD(Status, I))
                        count = -1
                    Else
                        ListA = ListA + " OR [status_id]=" & (CommonClass.ListItemD(Status, I))
                    End If
                End If
            Next
            If count = -1 Then
                ListA = ListA + ")"
                count = 0
            End If
            status_filter = ListA

            'Building the Location filters
            ListA = ""
            For I = 0 To Asset_location.Items.Count - 1
                If Asset_location.GetItemChecked(I) Then
                    If Len(ListA) = 0 Then
                        'Ver 2.8.0
                        ListA = ListA + "([location_id]=" & (CommonClass.ListItemD(Asset_location, I))
                        count = -1
                    Else
                        ListA = ListA + " OR [location_id]=" & (CommonClass.ListItemD(Asset_location, I))
                    End If
                End If
            Next
            If count = -1 Then
                ListA = ListA + ")"
                count = 0
            End If
            location_filter = ListA

            ' Non-empty groups are joined with AND in a fixed order: category, status, location,
            ' then each enabled date range. For example categories 3 and 5 with status 2 give
            ' "([category_id]=3 OR [Category_id]=5) AND ([status_id]=2)".
            PassA = ""

            'Build filters
            If Len(category_filter) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA + " AND " + category_filter
                Else
                    PassA = category_filter
                End If
            End If

            If Len(status_filter) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA + " AND " + status_filter
                Else
                    PassA = status_filter
                End If
            End If

            If Len(location_filter) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA + " AND " + location_filter
                Else
                    PassA = location_filter
                End If
            End If

            'Checking added Date
            If Filter_added_date.Checked Then

                ' The picker values are converted to strings and passed to Fix_actual_Dates before
                ' being placed between # delimiters as inclusive date bounds; the three other
                ' ranges below repeat this pattern for their own columns.
                date_from = Added_from.Value 'Ver 2.8.0
                date_to = Added_To.Value 'Ver 2.8.0
                'Ver 2.1.2
                Fix_actual_Dates(date_from, date_to)
                added_date = "([Added] >=#" + date_from + "# AND [Added] <= #" + date_to + "#) " 'Ver 2.8.0
                If Len(PassA) > 0 Then
                    PassA = PassA + " AND " + added_date
                Else
                    PassA = added_date
                End If
            End If

            'Checking Acquisition Date
            If Filter_Acquisition.Checked Then

                date_from = Acquisition_from.Value 'Ver 2.8.0
                date_to = Acquisition_to.Value 'Ver 2.8.0
                'Ver 2.1.2
                Fix_actual_Dates(date_from, date_to)
                acquisition_date = "([Acquisition] >=#" + date_from + "# AND [Acquisition] <= #" + date_to + "#) " 'Ver 2.8.0
                If Len(PassA) > 0 Then
                    PassA = PassA + " AND " + acquisition_date
                Else
                    PassA = acquisition_date
                End If
            End If

            'Checking Warranty Date
            If Filter_Warranty.Checked Then

                date_from = Warranty_From.Value 'Ver 2.8.0
                date_to = Warranty_To.Value 'Ver 2.8.0
                'Ver 2.1.2
                Fix_actual_Dates(date_from, date_to)
                warranty_date = "([Warranty] >=#" + date_from + "# AND [Warranty] <= #" + date_to + "#) " 'Ver 2.8.0
                If Len(PassA) > 0 Then
                    PassA = PassA + " AND " + warranty_date
                Else
                    PassA = warranty_date
                End If
            End If

            'Checking Compliance Date
            If Filter_Compliance.Checked Then

                date_from = Compliance_From.Value 'Ver 2.8.0
                date_to = Compliance_To.Value 'Ver 2.8.0
                'Ver 2.1.2
                Fix_actual_Dates(date_from, date_to)
                compiance_date = "([Compliance] >=#" + date_from + "# AND [Compliance] <= #" + date_to + "#) " 'Ver 2.8.0
                If Len(PassA) > 0 Then
                    PassA = PassA + " AND " + compiance_date
                Else
                    PassA = compiance_date
                End If
            End If

            'Get the search options 
            PassB = Trim(UCase(Asset_Search.Text))
            ' Search texts are trimmed and upper-cased, Asset_Search going into PassB and these
            ' three into PassC to PassE; an empty box gives an empty string.
            PassC = Trim(UCase(Used_By_Search.Text))
            PassD = Trim(UCase(Serial_Search.Text))
            PassE = Trim(UCase(Tag_Search.Text))

            'LOAD images toggle
            pass3 = load_Image.Checked

            ' pass3 carries the image flag and pass4 the size code 1, 2 or 3; if no size button is
            ' checked, pass4 keeps whatever value it already held.
            If R_small.Checked = True Then
                pass4 = 1
            End If
            If R_Medium.Checked = True Then
                pass4 = 2
            End If
            If R_Large.Checked = True Then
                pass4 = 3
            End If

            'Ver 2.7.0
            'LOCAL FILE FOR IMAGE SAVE STATE
            Try
                ' Mirrors the check handlers below: below 8 the file is rewritten with the size
                ' code when images are on and deleted when off. File errors are swallowed here so
                ' the form still closes with pass1 set to 0.
                If load_Image.Checked Then
                    If current_loaded_church < 8 Then
                        If File.Exists(local_setting_path + "Asset_Load.dat") Then
                            File.Delete(local_setting_path + "Asset_Load.dat")
                        End If
                        Dim InputFile As StreamWriter = New StreamWriter(local_setting_path + "Asset_Load.dat")
                        InputFile.WriteLine(pass4)
                        InputFile.Close()
                        InputFile.Dispose()
                    End If
                Else
                    If current_loaded_church < 8 Then
                        If File.Exists(local_setting_path + "Asset_Load.dat") Then
                            File.Delete(local_setting_path + "Asset_Load.dat")
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try

            ' pass1 is 0 on Load and -1 on Cancel. Closing a modal dialog keeps its instance and
            ' selections for the next showing.
            pass1 = 0
            Me.Close()

        Catch ex As Exception
            st = ""
            err("Asset Load Process", ex, st, 0)
        End Try
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' -1 tells the caller to ignore PassA to PassE and the image settings.
        pass1 = -1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shown runs after Load has restored every control, so from here on the check handlers below
    ''' are allowed to write the settings file.
    ''' </summary>
    Private Sub Load_Borrow_Return_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'Ver 2.48
        loaded = -1
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        Help_Setup.LoadHelpButton(Tag)
    End Sub

    ''' <summary>
    ''' Each date filter checkbox enables or disables its own panel of pickers; Btn_Load reads a
    ''' range only when its checkbox is on.
    ''' </summary>
    Private Sub Filter_added_date_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_added_date.CheckedChanged
        If Filter_added_date.Checked Then
            added_panel.Enabled = True
        Else
            added_panel.Enabled = False
        End If
    End Sub

    Private Sub Filter_Acquisition_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Acquisition.CheckedChanged
        If Filter_Acquisition.Checked Then
            Acquisition_Panel.Enabled = True
        Else
            Acquisition_Panel.Enabled = False
        End If
    End Sub

    Private Sub Filter_Warranty_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Warranty.CheckedChanged
        If Filter_Warranty.Checked Then
            Warranty_Panel.Enabled = True
        Else
            Warranty_Panel.Enabled = False
        End If
    End Sub

    Private Sub Filter_Compliance_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Compliance.CheckedChanged
        If Filter_Compliance.Checked Then
            Compliance_Panel.Enabled = True
        Else
            Compliance_Panel.Enabled = False
        End If
    End Sub

    Private Sub Btn_Reset_Click(sender As Object, e As EventArgs) Handles Btn_Reset.Click
        Dim ct As Integer
        Dim response As Integer
        'Ver 1.8.7
        response = MsgBox("Please confirm that you wish to reset all filters", 36, Pc)
        ' Style 36 is a Yes/No box with a question icon; 7 is the No result, which leaves every
        ' filter as it was.
        If response = 7 Then Exit Sub

        ct = Status.Items.Count - 1
        For I = 0 To ct
            Status.SetItemChecked(I, False)
        Next
        Status.SelectedIndex = -1

        ct = Category.Items.Count - 1
        For I = 0 To ct
            Category.SetItemChecked(I, False)
        Next
        Category.SelectedIndex = -1

        ct = Asset_location.Items.Count - 1
        For I = 0 To ct
            Asset_location.SetItemChecked(I, False)
        Next
        Asset_location.SelectedIndex = -1

        ' Unchecking these fires their CheckedChanged handlers, which disable the date panels too;
        ' the image options are not part of the reset.
        Filter_added_date.Checked = False
        Filter_Acquisition.Checked = False
        Filter_Warranty.Checked = False
        Filter_Compliance.Checked = False

        Asset_Search.Text = ""
        Serial_Search.Text = ""
        Used_By_Search.Text = ""
        Tag_Search.Text = ""

    End Sub

    Private Sub Btn_Find_People_Click(sender As Object, e As EventArgs) Handles Btn_Find_People.Click
        Dim st = ""

        Try
            ' pass3 is cleared before the dialog so a leftover -1 from an earlier use is not
            ' mistaken for a cancel.
            pass3 = 0
            Asset_Find_Person.ShowDialog()
            If pass3 = -1 Then Exit Sub
            ' The chosen person is read back from PassA and PassB joined by a space; both globals
            ' are overwritten later when Btn_Load builds its filter.
            Used_By_Search.Text = PassA + " " + PassB
        Catch ex As Exception
            err("Asset Find People", ex, st, 0)
        End Try

    End Sub

    ''' <summary>
    ''' While loaded is 0 this returns at once, so Load can set the check from the saved file
    ''' without rewriting it.
    ''' </summary>
    Private Sub load_Image_CheckedChanged(sender As Object, e As EventArgs) Handles load_Image.CheckedChanged
        Dim x As Integer

        'Ver 2.48
        If loaded = 0 Then Exit Sub

        If load_Image.Checked Then
            Panel1.Enabled = True
        Else
            Panel1.Enabled = False
        End If
        ' The size code is taken from the radio buttons; if none is checked x stays 0 and 0 is
        ' what gets written.
        If R_small.Checked = True Then
            x = 1
        End If
        If R_Medium.Checked = True Then
            x = 2
        End If
        If R_Large.Checked = True Then
            x = 3
        End If

        'Ver 2.7.0
        If load_Image.Checked Then
            If current_loaded_church < 8 Then
                If File.Exists(local_setting_path + "Asset_Load.dat") Then
                    File.Delete(local_setting_path + "Asset_Load.dat")
                End If
                Dim InputFile As StreamWriter = New StreamWriter(local_setting_path + "Asset_Load.dat")
                InputFile.WriteLine(x)
                InputFile.Close()
                InputFile.Dispose()
            End If
        Else
            If current_loaded_church < 8 Then
                If File.Exists(local_setting_path + "Asset_Load.dat") Then
                    File.Delete(local_setting_path + "Asset_Load.dat")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes this button's code whenever its checked state changes, on check and uncheck alike, so
    ''' the file ends with whichever size handler ran last; R_Medium and R_Large repeat this with
    ''' codes 2 and 3.
    ''' </summary>
    Private Sub R_small_CheckedChanged(sender As Object, e As EventArgs) Handles R_small.CheckedChanged
        'Ver 2.48
        If loaded = 0 Then Exit Sub
        'Ver 2.7.0
        If current_loaded_church < 8 Then
            If File.Exists(local_setting_path + "Asset_Load.dat") Then
                File.Delete(local_setting_path + "Asset_Load.dat")
            End If
            Dim InputFile As StreamWriter = New StreamWriter(local_setting_path + "Asset_Load.dat")
            InputFile.WriteLine("1")
            InputFile.Close()
            InputFile.Dispose()
        End If
    End Sub

    Private Sub R_Medium_CheckedChanged(sender As Object, e As EventArgs) Handles R_Medium.CheckedChanged
        'Ver 2.48
        If loaded = 0 Then Exit Sub
        'Ver 2.7.0
        If current_loaded_church < 8 Then
            If File.Exists(local_setting_path + "Asset_Load.dat") Then
                File.Delete(local_setting_path + "Asset_Load.dat")
            End If
            Dim InputFile As StreamWriter = New StreamWriter(local_setting_path + "Asset_Load.dat")
            InputFile.WriteLine("2")
            InputFile.Close()
            InputFile.Dispose()
        End If
    End Sub

    Private Sub R_Large_CheckedChanged(sender As Object, e As EventArgs) Handles R_Large.CheckedChanged
        'Ver 2.48
        If loaded = 0 Then Exit Sub
        'Ver 2.7.0
        If current_loaded_church < 8 Then
            If File.Exists(local_setting_path + "Asset_Load.dat") Then
                File.Delete(local_setting_path + "Asset_Load.dat")
            End If
            Dim InputFile As StreamWriter = New StreamWriter(local_setting_path + "Asset_Load.dat")
            InputFile.WriteLine("3")
            InputFile.Close()
            InputFile.Dispose()
        End If
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
