' Runs the asset register window. It loads assets from the database into the Record grid after a
' criteria dialog, lets the user tag rows and apply bulk compliance, depreciation, group-data and
' delete changes, and runs reports picked from a tree that shows a preview picture. Values travel
' through the shared pass1 to pass15 and PassA to PassK variables: they are set before a
' ShowDialog call and read back after it, so that set, show, read order must be kept. The hidden
' Tag_Amount label counts tagged rows and decides which toolbar buttons are on. On a network, a
' row in tbl_Asset_locked_area is written on first load and the table is emptied on close; cloud
' changes are gathered in Cloud_Data and sent in one Create_Cloud_Asset call per operation.
Imports System.IO

Public Class A_Assets

    ''' <summary>
    ''' Integer used as a flag. It is 0 until the first Shown event and True (-1) after, so the
    ''' report tree is built only once per form instance.
    ''' </summary>
    Private loaded As Integer
    ''' <summary>
    ''' Becomes True (-1) only after Network_Test has saved this form's row into
    ''' tbl_Asset_locked_area. Unlock_Network empties the table only while it is set, and the Load,
    ''' Alerts and Stocktake paths skip the lock test once it is set. The If Not tests rely on it
    ''' holding just -1 or 0, because Not -1 is 0 and Not 0 is -1.
    ''' </summary>
    Private Asset_Network_lock As Integer
    ''' <summary>
    ''' Set to True only for the DoEvents pass inside Record_Sorted. Record_CellContentClick returns
    ''' at once while it is set, so clicks processed during a re-sort do not change tags.
    ''' </summary>
    Private Sorting_list_manually As Integer

    Public Sub New()
        ' Scaling setup runs on both sides of InitializeComponent. The first call sees the form
        ' before its designer controls exist and the second sees it after, so the three calls must
        ' keep this order.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub A_Assets_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Report_Preview_Activated is a shared flag where -1 asks for a preview refresh when this
        ' form regains focus. Clearing it first stops the refresh repeating on every activation.
        ' Passing -1 (True) makes Load_asset_Preview look up the file for the report already held
        ' in Selected_report_To_run.
        If Report_Preview_Activated = -1 Then
            Report_Preview_Activated = 0
            Load_asset_Preview(-1)
        End If
    End Sub


    Private Sub A_Assets_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub Compliance_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' On Error Resume Next lets every shutdown step run even if an earlier one throws. The
        ' network lock is still removed and the main menu is still returned to when, for example,
        ' portrait packaging fails.
        On Error Resume Next

        ' Portraits are packaged before Unlock_Network runs, so this work happens while this form
        ' still holds the asset area lock.
        Asset_Cloud_Portrait.Package_Up_Asset_Portraits()

        Unlock_Network()

        ' The shared grid on Startup_Shutdown is stripped of its columns, bindings and data
        ' source, so the next area that uses it starts from an empty grid.
        Startup_Shutdown.Datagridview_Global.Columns.Clear()
        Startup_Shutdown.Datagridview_Global.DataBindings.Clear()
        Startup_Shutdown.Datagridview_Global.DataSource = Nothing
        Startup_Shutdown.Datagridview_Global.DataMember = Nothing

        'Close all other forms associated with this form
        Asset_PreFlight_Tag.Dispose()
        ' Each dependent window is disposed, so a later use of its default instance starts from a
        ' new form rather than one still holding this session's state.
        Asset_PreFlight_Value_Report.Dispose()
        Asset_PreFlight_Compliance_Report.Dispose()
        Asset_PreFlight_StockTake.Dispose()
        Asset_PreFlight_Full_Report.Dispose()
        Asset_PreFlight_Column_Report.Dispose()
        Asset_PreFlight_Standard_Report.Dispose()
        Asset_Add_Mask.Dispose()
        Asset_Load.Dispose()
        Asset_StockTake_Load.Dispose()
        Asset_PreFlight_Label_Choice.Dispose()
        Asset_PreFlight_Labels_Report.Dispose()
        Asset_Import.Dispose()

        WebCam_Common.Close_Down_Webcam()

        Close_Preflight_Windows()

        ' Return_To_Main_Menu comes last, after the lock, the shared grid, the dependent windows
        ' and the webcam have all been released.
        Return_To_Main_Menu(Me)

    End Sub
    Public Sub Close_Preflight_Windows()
        On Error Resume Next


    End Sub

    Private Sub A_Assets_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated

    End Sub

    Private Sub A_Asset_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim ErrorCatch As String
        Try

            Update_Cloud_File = 0

            PictureBox1.Image = My.Resources.Report_Background
            ' Tab 0, asset management, is shown first. Item_list later switches between tab 0 and
            ' tab 1.
            Prepare_Tab(TabControl, 0)


            ' DoEvents lets the form paint its background before the sizing, caption and help
            ' setup that follow.
            Application.DoEvents()

            Setup_Window_Size(Me)
            Setup_Caption(Me)
            LoadHelp(Me)

            ' Entries and Tabs are parallel arrays. Entries(i) is the text shown in Item_list and
            ' Tabs(i) is the tab index that Item_list_SelectedIndexChanged reads back as Value1.
            Dim Entries(1) As String
            Dim Tabs(1) As Integer

            Entries(0) = "Manage Assets"
            Tabs(0) = 0

            Entries(1) = "Reports"
            Tabs(1) = 1

            Create_List(Entries, Tabs, Item_list)


            Change_To_Arial_10_Font(Record)

            ' The grid starts empty with grey headers. The loop below does nothing on an empty
            ' grid; it gives rows the same light grey look that Load_Assets applies when a load
            ' returns nothing.
            Record.Rows.Clear()

            Record.EnableHeadersVisualStyles = False

            Record.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray

            Record.ClearSelection()

            For lip = 0 To Record.Rows.Count - 1
                Record.Rows(lip).DefaultCellStyle.ForeColor = Color.LightGray
            Next

        Catch ex As Exception
            ErrorCatch = ""
            ' Any failure while building the form is reported under the "Load Form" label through
            ' err; the form still opens with whatever setup finished.
            err("Load Form", ex, ErrorCatch, 0)
        End Try
    End Sub

    Private Sub A_Assets_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Key presses anywhere on the form go to the help handler together with the form's Tag, so
        ' help can pick the page for this area.
        LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem_Family_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Family.Click
        ToolBox_Family(Me)
    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Groups.Click
        Group_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Manual.Click
        Toolbox_Manual_specific_page(25)
    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Navigate.Click
        ToolBox_Navigate(Me, 30)
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Exit.Click
        Dim move2start As Integer
        ' move2start is a fresh local, so Toolbox_Close receives 0. Any value the call might write
        ' back is dropped when the handler ends.
        Toolbox_Close(move2start)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        ' The second argument selects the help action: 1 to 5 from these menu items, and 7 from
        ' ToolStripMenuItem6_Click.
        ToolBox_Help(Me.Tag, 1)
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 2)
    End Sub

    Private Sub HelpIndexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpIndexToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 3)
    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 4)
    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 5)
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Scribble_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ToolBox_Scribble_Pad()
    End Sub

    Private Sub Item_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Item_list.SelectedIndexChanged

        Dim anIt As ItemData
        ' Value1 carries the tab index stored with each entry, not the list position. TabControl
        ' and the button set follow that value even if the list order changes.
        anIt = CType(Item_list.SelectedItem, ItemData)
        Dim Modified_Selected_Index As Integer = anIt.Value1

        TabControl.SelectedIndex = Modified_Selected_Index

        ' Case 0 is the asset management tab, where the Load and Add buttons are always on. Case 1
        ' is the reports tab, where only the report process and format buttons are on.
        Select Case Modified_Selected_Index
            Case 0

                ToolStripButton_Load.Enabled = True
                ToolStripButton_process.Enabled = False
                ToolStripButton_format.Enabled = False

                ToolStripButton_Add.Enabled = True

                ' Edit, Compliance, Group and Depreciation need at least one loaded row. Delete
                ' and the tagging drop-down also need a tagged row, which the Tag_Amount test
                ' below decides. With no rows, every row-dependent button is switched off.
                If Record.Rows.Count > 0 Then
                    ToolStripButton_Edit.Enabled = True
                    ToolStripButton_Compliance.Enabled = True
                    ToolStripButton_Group.Enabled = True
                    ToolStripButton_Depreciation.Enabled = True
                Else
                    ToolStripButton_Edit.Enabled = False
                    ToolStripButton_Delete.Enabled = False
                    ToolStripButton_Compliance.Enabled = False
                    ToolStripDropTaging.Enabled = False
                    ToolStripButton_Group.Enabled = False
                    ToolStripButton_Depreciation.Enabled = False
                End If

                ' Val reads the hidden counter; for example "3" gives 3. Delete and tagging
                ' therefore come back on when the user returns to this tab with rows still tagged.
                If Val(Tag_Amount.Text) > 0 Then
                    ToolStripButton_Delete.Enabled = True
                    ToolStripDropTaging.Enabled = True
                End If

            Case 1

                ' The reports tab turns off every asset editing button, so bulk changes cannot
                ' start while the grid is hidden behind the report tree.
                ToolStripButton_Load.Enabled = False
                ToolStripButton_process.Enabled = True
                ToolStripButton_format.Enabled = True

                ToolStripButton_Add.Enabled = False
                ToolStripButton_Edit.Enabled = False
                ToolStripButton_Delete.Enabled = False
                ToolStripButton_Compliance.Enabled = False
                ToolStripDropTaging.Enabled = False
                ToolStripButton_Group.Enabled = False
                ToolStripButton_Depreciation.Enabled = False

        End Select


    End Sub

    Sub Unlock_Network()
        On Error Resume Next

        ' Network and Asset_Network_lock hold True (-1) or 0. The check only runs when this form
        ' itself took the lock, and it then empties the whole lock table rather than a single row.
        If Network = True And Asset_Network_lock = True Then
            OpenSE("tbl_Asset_locked_area")
            DeleteAllRowsSE()
            SaveSE()
        End If


    End Sub

    ''' <summary>
    ''' Returns -1 when the asset area cannot be entered and the caller must stop; otherwise it
    ''' returns 0. Off the network it returns 0 at once and takes no lock. On success it records the
    ''' lock in the shared table and sets Asset_Network_lock.
    ''' </summary>
    Function Network_Test() As Integer
        If Network = True Then
            OpenSV("tbl_Asset_locked_area")
            ' MaxRowSV is the last row index, so -1 means the lock table is empty. Any row in it,
            ' whoever wrote it, blocks entry and shows the message below.
            If MaxRowSV > -1 Then
                Dim aa, bb As String
                aa = "Unable to Load in the Assets as another user on the network is currently in this area." & Carriage_R_D
                bb = "This lock is in place to protect the integrity of your data. If this lock is permanently on then to remove locks return to the 'Main Menu' and choose the 'Setup' area, in this area you will find an option call 'Network Locked Files'."
                MsgBox(aa & bb, MsgBoxStyle.Information, Pc)

                Network_Test = -1
                Exit Function
            Else

                Try

                    ' Writing the lock row can fail, for example when another user adds the same
                    ' lock at the same moment. The Catch treats any such failure as a held lock:
                    ' it shows the same message and returns -1 without setting Asset_Network_lock.
                    OpenSE("tbl_Asset_locked_area")

                    AddRowSE()
                    RowDataSE("locked_area", "17")
                    UpdateRowSE()
                    SaveSE()

                Catch ex As Exception

                    Dim aa, bb As String

                    aa = "Unable to Load in the Assets as another user on the network is currently in this area." & Carriage_R_D
                    bb = "This lock is in place to protect the integrity of your data. If this lock is permanently on then to remove locks return to the 'Main Menu' and choose the 'Setup' area, in this area you will find an option call 'Network Locked Files'."
                    MsgBox(aa & bb, MsgBoxStyle.Information, Pc)

                    Network_Test = -1

                    Exit Function

                End Try


                ' Set only after SaveSE succeeded, so Unlock_Network empties the table on close
                ' only when this form actually wrote a lock row.
                Asset_Network_lock = True
            End If

        End If

        Network_Test = 0

    End Function

    Private Sub Load_Assets()

        Try

            ' The criteria dialog runs before the lock test. Its choices arrive in pass1, pass3,
            ' pass4 and PassA to PassE, which are read below.
            Asset_Load.ShowDialog()

            ' The lock is tested only while none is held, so later loads in the same session reuse
            ' the lock. A refused lock ends the load with the grid left as it was.
            If Not Asset_Network_lock Then If Network_Test() = -1 Then Exit Sub

            ' pass3 True shows the image column, and pass4 picks the size: 1 gives a 67 by 50
            ' image in a 68-wide column, 2 gives 100 by 75 in a 100-wide column, and 3 gives 133
            ' by 100 in a 134-wide column. Any other pass4 value keeps the previous sizes.
            If pass3 = False Then
                Record.Columns(2).Visible = False
            Else
                Record.Columns(2).Visible = True
                Select Case pass4
                    Case 1
                        Record.Columns(2).Width = 50 + 18
                        Preview_image.Height = 50
                        Preview_image.Width = 67
                    Case 2
                        Record.Columns(2).Width = 75 + 25
                        Preview_image.Height = 75
                        Preview_image.Width = 100
                    Case 3
                        Record.Columns(2).Width = 100 + 34
                        Preview_image.Height = 100
                        Preview_image.Width = 133
                End Select
            End If

            Me.BringToFront()

            ' pass1 = -1 ends the load before Rows.Clear, so the rows already shown stay in place.
            If pass1 = -1 Then
                Exit Sub
            End If
            Record.Rows.Clear()
            Tag_Amount.Text = "0"

            Dim Total_value As Decimal
            Total_value = 0
            Dim use_select_criteria As Integer = 0
            Dim use_Used_by_criteria As Integer = 0
            Dim use_Serial_criteria As Integer = 0
            Dim use_Asset_Tag As Integer = 0

            ' A non-empty criteria string turns its filter on: PassB and PassC are substring tests
            ' on the asset name and the user, while PassD and PassE are whole-field tests on the
            ' serial and the asset tag.
            If Len(PassB) > 0 Then
                use_select_criteria = -1
            End If
            If Len(PassC) > 0 Then
                use_Used_by_criteria = -1
            End If

            If Len(PassD) > 0 Then
                use_Serial_criteria = -1
            End If
            If Len(PassE) > 0 Then
                use_Asset_Tag = -1
            End If

            ' The three setup tables are opened before the loop. Each asset row's category, status
            ' and location ids are then looked up with LRow2, LRow3 and LRow4 instead of a query
            ' per row.
            OpenSV2("SELECT * FROM [Tbl_Asset_Category_Setup];")
            OpenSV3("SELECT * FROM [Tbl_Asset_Status_Setup];")
            OpenSV4("SELECT * FROM [Tbl_Asset_Location_Setup];")

            ' PassA is placed into the WHERE clause as raw SQL text, so it must already be a
            ' complete condition. Both branches order the rows by tbl_asset.asset.
            If Len(PassA) = 0 Then
                OpenSV("SELECT * FROM [Qry_Asset_load] ORDER BY tbl_asset.asset ASC;")
            Else
                OpenSV("SELECT * FROM [Qry_Asset_load] Where " & PassA & " ORDER BY tbl_asset.asset ASC;")
            End If
            ' row_colour follows the index of the last row added while images are shown. Rows were
            ' cleared above and only rows that pass every filter are added, so it stays equal to
            ' Record.Rows.Count - 1; for example, the third added row is index 2.
            Dim row_colour As Integer = -1

            For Me_Loop = 0 To MaxRowSV
                ' Filtered rows jump to End_Loop and skip the lookups, the value total and
                ' Rows.Add. The field is upper-cased before the test, so the criteria must already
                ' be in upper case. PassB "DESK" matches "Office desk" because InStr returns 8,
                ' while "desk" returns 0 and the row is skipped.
                If use_select_criteria = -1 Then
                    If InStr(UCase(ViewSV("Asset", Me_Loop)), PassB) = 0 Then
                        GoTo End_Loop
                    End If
                End If
                If use_Used_by_criteria = -1 Then
                    If InStr(UCase(ViewSV("Used_by", Me_Loop)), PassC) = 0 Then
                        GoTo End_Loop
                    End If
                End If

                If use_Serial_criteria = -1 Then            'Barcode
                    ' The serial and tag filters need the whole upper-cased field to equal the
                    ' criteria; a partial match is skipped.
                    If UCase(ViewSV("Serial", Me_Loop)) <> PassD Then
                        GoTo End_Loop
                    End If
                End If
                If use_Asset_Tag = -1 Then
                    If UCase(ViewSV("Asset_Tag", Me_Loop)) <> PassE Then
                        GoTo End_Loop
                    End If
                End If
                Dim Category As String = ""
                Dim LR As Object
                Dim Ref As Integer = ViewSV("Category_id", Me_Loop)

                ' An id of 0 or less, or an id with no setup row (LR.length 0), leaves the column
                ' text empty instead of raising an error.
                If Ref > 0 Then
                    LR = LRow2("Category_id=" & Ref)

                    If LR.length > 0 Then
                        Category = Vrow(LR(0)("category"))
                    End If
                End If

                Dim Status As String = ""

                Ref = ViewSV("status_id", Me_Loop)

                If Ref > 0 Then
                    LR = LRow3("status_id=" & Ref)
                    If LR.length > 0 Then
                        Status = Vrow(LR(0)("status"))
                    End If
                End If


                Dim Location As String = ""

                Ref = ViewSV("location_id", Me_Loop)

                If Ref > 0 Then
                    LR = LRow4("location_id=" & Ref)
                    If LR.length > 0 Then
                        Location = Vrow(LR(0)("location"))
                    End If
                End If

                Dim Asset_ID As Integer = ViewSV("asset_id", Me_Loop)
                ' Column 3 is built from the quantity and the asset name. A non-empty column 3 is
                ' what the tagging, delete and bulk-change loops use to tell a real asset row from
                ' an empty one.
                Dim Total As String = Asset_Total_Sort(ViewSV("Quanity", Me_Loop), ViewSV("asset", Me_Loop))
                Dim User As String = ViewSV("Used_By", Me_Loop)
                Dim a_Tag As String = ViewSV("Asset_tag", Me_Loop)
                Dim Serial As String = ViewSV("serial", Me_Loop)
                Dim Value1 As Decimal = ViewSV("asset_value", Me_Loop)
                ' Row values use FormatCurrency with parentheses for negatives and no digit
                ' grouping, while Total_value adds the raw Decimal. Leaving out grouping matters:
                ' Edit_Asset and the depreciation handler total the cells with Val, which would
                ' stop at a comma, so "1,200" would count as 1. Rows of 1200 and 350 give 1550.
                Dim total_value1 As String = FormatCurrency(Value1, , , True, TriState.False)
                Total_value = Total_value + Value1
                Dim added As String = Date_Short_Time(ViewSV("added", Me_Loop))                     ' Long format to short format
                Dim compliance As String = Date_Short_Time(ViewSV("compliance", Me_Loop))           ' Long format to short format
                Dim Acquisition As String = Date_Short_Time(ViewSV("Acquisition", Me_Loop))         ' Long format to short format
                Dim warranty As String = Date_Short_Time(ViewSV("warranty", Me_Loop))            ' Long format to short format
                Dim notes As String = ViewSV("notes", Me_Loop)
                Dim imageedit As Integer
                ' Each portrait is looked for as Portrait_Path & "Asset_<id>.jpg", for example
                ' Asset_42.jpg. Preview_image serves as the loading buffer and its Image is copied
                ' into the row. A missing file gives the blank image and sets imageedit to -1.
                If pass3 = True Then
                    If File.Exists(Portrait_Path & "Asset_" & Asset_ID & ".jpg") Then
                        load_Asset_Image(Preview_image, Portrait_Path & "Asset_" & Asset_ID & ".jpg")
                        imageedit = 0
                    Else
                        Preview_image.Image = My.Resources.Assets_Blank_Image
                        imageedit = -1
                    End If
                    ' Grid columns by index: 0 tag box, 1 asset id, 2 image, 3 asset text, 4
                    ' category, 5 status, 6 location, 7 user, 8 asset tag, 9 serial, 10 value, 11
                    ' added, 12 acquisition, 13 warranty, 14 compliance, 15 notes. Later handlers
                    ' address cells by these numbers.
                    Record.Rows.Add(False, Asset_ID, Preview_image.Image, Total, Category, Status, Location, User, a_Tag, Serial, total_value1, added, Acquisition, warranty, compliance, notes)
                Else
                    Record.Rows.Add(False, Asset_ID, Nothing, Total, Category, Status, Location, User, a_Tag, Serial, total_value1, added, Acquisition, warranty, compliance, notes)
                End If
                If pass3 = True Then

                    row_colour = row_colour + 1

                    ' Only rows with a real portrait are made as tall as the image; blank-image
                    ' rows keep the default height. Record_CellDoubleClick and
                    ' Record_CellMouseEnter treat a row taller than ColumnHeadersHeight as one
                    ' with a portrait to open.
                    If imageedit = 0 Then
                        Record.Rows(row_colour).Height = Preview_image.Height
                    End If

                End If

' Rows rejected by a filter jump here and go straight on to the next query row.
End_Loop:
100:
            Next Me_Loop


            ' The label total uses digit grouping (TriState.True), unlike the row cells, because
            ' it is only displayed and never read back with Val.
            Label_Asset.Text = "Total value of loaded Assets " & FormatCurrency(Total_value, , , True, TriState.True)

            If pass3 = True Then
                Image_Info.Visible = True
            Else
                Image_Info.Visible = False
            End If


            ' After every load the row buttons start off and are turned on below only when rows
            ' exist. Delete and tagging stay off because Tag_Amount was reset to "0" and no row is
            ' tagged yet.
            ToolStripButton_Add.Enabled = True

            ToolStripButton_Edit.Enabled = False
            ToolStripButton_Delete.Enabled = False
            ToolStripButton_Compliance.Enabled = False
            ToolStripDropTaging.Enabled = False

            ToolStripButton_Group.Enabled = False
            ToolStripButton_Depreciation.Enabled = False

            btn_tag.Enabled = False
            btn_untag.Enabled = False

            Label_Asset.Enabled = False
            Label2.Enabled = False


            ' A non-empty result restores the normal black look and enables the grid, tagging
            ' buttons and labels. An empty result brings back the grey look set in A_Asset_Load
            ' and tells the user.
            If Record.Rows.Count > 0 Then
                Record.Enabled = True
                Label2.Enabled = True
                Record.EnableHeadersVisualStyles = True

                Record.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black

                Record.ClearSelection()

                For Lip = 0 To Record.Rows.Count - 1
                    Record.Rows(Lip).DefaultCellStyle.ForeColor = Color.Black
                Next

                ToolStripButton_Edit.Enabled = True
                ToolStripButton_Compliance.Enabled = True

                ToolStripButton_Group.Enabled = True
                ToolStripButton_Depreciation.Enabled = True

                btn_tag.Enabled = True
                btn_untag.Enabled = True

                Label_Asset.Enabled = True

            Else
                Record.Enabled = False
                Label2.Enabled = False
                Record.EnableHeadersVisualStyles = False

                Record.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray

                Record.ClearSelection()

                For lip = 0 To Record.Rows.Count - 1
                    Record.Rows(lip).DefaultCellStyle.ForeColor = Color.LightGray
                Next

                MsgBox("No Assets are available to be displayed.", MsgBoxStyle.Information, Pc)
            End If


            ' Selecting row 0 and focusing the grid has its own Try, so a failure here ends the
            ' load quietly instead of reaching the "Load Asset" error report.
            Try
                If Record.Rows.Count > 0 Then
                    Record.Rows(0).Selected = True
                    Record.Focus()
                End If
            Catch ex As Exception

                Exit Sub

            End Try

            Exit Sub
        Catch ex As Exception
            Dim ErrorCatch As String
            ErrorCatch = ""
            err("Load Asset", ex, ErrorCatch, 0)
        End Try


    End Sub


    Private Sub ToolStripButton_Load_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Load.Click

        ' Each click repeats the whole load, including the criteria dialog; the lock test runs
        ' again only if no lock is held yet.
        Load_Assets()


    End Sub

    Private Sub ToolStripButton_Add_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Add.Click

        Try
            ' Asset_Add is shown modally. The grid is not reloaded here, so a new asset appears
            ' after the next load.
            Asset_Add.ShowDialog()

        Catch ex As Exception
            Dim ErrorCatch As String
            ErrorCatch = ""
            err("Add Asset", ex, ErrorCatch, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Show_vis is an Integer, so assigning True stores -1 and the -1 test below holds once any row
    ''' is tagged. Only rows not yet tagged raise the counter: five real rows with two already
    ''' tagged take Tag_Amount from "2" to "5".
    ''' </summary>
    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        Dim Show_vis As Integer
        For Me_loop = 0 To Record.RowCount - 1
            ' Rows whose column 3 is empty are skipped by every tagging loop, so they are never
            ' counted or changed.
            If Len(Record(3, Me_loop).Value) > 0 Then
                If Record(0, Me_loop).Value = False Then Tag_Amount.Text = Val(Tag_Amount.Text) + 1
                Record(0, Me_loop).Value = True
                Show_vis = True

            End If
        Next

        If Show_vis = -1 Then
            ToolStripDropTaging.Enabled = True
            ToolStripButton_Delete.Enabled = True
            ToolStripButton_Compliance.Enabled = True
            ToolStripButton_Depreciation.Enabled = True
            ToolStripButton_Group.Enabled = True
        End If

    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        For Me_loop = 0 To Record.RowCount - 1
            If Len(Record(3, Me_loop).Value) > 0 Then
                ' Only rows that were tagged lower the counter, so five tagged rows take "5" to
                ' "0". The buttons below are turned off whatever the count.
                If Record(0, Me_loop).Value = True Then Tag_Amount.Text = Val(Tag_Amount.Text) - 1
                Record(0, Me_loop).Value = False

            End If
        Next

        ToolStripButton_Delete.Enabled = False
        ToolStripDropTaging.Enabled = False
        ToolStripButton_Compliance.Enabled = False
        ToolStripButton_Depreciation.Enabled = False
        ToolStripButton_Group.Enabled = False

    End Sub


    Private Sub ToolStripButton_Delete_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Record_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Record.CellContentClick

        ' Clicks that arrive during the DoEvents of Record_Sorted are ignored, so a re-sort cannot
        ' toggle a tag.
        If Sorting_list_manually = True Then
            Exit Sub
        End If

        If Record.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Only the checkbox column toggles a tag; clicks in other columns do nothing here.
        If Record.CurrentCell.ColumnIndex <> 0 Then
            Exit Sub
        End If

        If Record.CurrentRow.Index <= -1 Then
            Exit Sub
        End If

        ' Tag_Amount is a hidden label used as the tag counter, and Item_list enables Delete from
        ' it. The tagging handlers and grid reloads keep it up to date.
        If Record(0, Record.CurrentRow.Index).Value = False Then
            Record(0, Record.CurrentRow.Index).Value = True
            Tag_Amount.Text = Val(Tag_Amount.Text) + 1
            ToolStripButton_Delete.Enabled = True
            ToolStripDropTaging.Enabled = True

        Else
            Record(0, Record.CurrentRow.Index).Value = False
            Tag_Amount.Text = Val(Tag_Amount.Text) - 1
            ' Delete and tagging turn off only when the last tagged row is cleared. For example,
            ' from "1" an untag gives 0 and both turn off, while from "2" they stay on.
            If Val(Tag_Amount.Text) = 0 Then
                ToolStripButton_Delete.Enabled = False
                ToolStripDropTaging.Enabled = False
            End If
        End If


    End Sub


    Private Sub ToolStripButton_Edit_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Edit.Click

        Edit_Asset()


    End Sub

    ''' <summary>
    ''' Opens Asset_Edit for the current row with pass1 holding the asset id and pass2 the row
    ''' index. pass10 and pass15 are reset to 0 first and read afterwards as flags: pass10 True asks
    ''' for the value total to be rebuilt, and pass15 True asks for the portrait to be reloaded.
    ''' Record_CellDoubleClick also calls it.
    ''' </summary>
    Public Sub Edit_Asset()

        Dim client_id As Integer

        Try

            ' client_id briefly holds the MsgBox result here and below; its value is not used
            ' after the message.
            If Record.Rows.Count = 0 Then

                client_id = MsgBox("Please select an asset to View/Edit", MsgBoxStyle.Information, Pc)

                Exit Sub

            End If

            ' Column 1 holds the asset id. Val turns an empty or non-numeric cell into 0, which is
            ' treated as a row whose asset is gone.
            client_id = Val(Record.Rows(Record.CurrentRow.Index).Cells(1).Value)
            If client_id = 0 Then
                client_id = MsgBox("This asset has already been deleted, unable to view or edit this row", MsgBoxStyle.Information, Pc)
                Exit Sub
            Else


                pass1 = client_id
                pass2 = Record.CurrentRow.Index
                pass10 = 0
                pass15 = 0
                Asset_Edit.ShowDialog(Me)

                If pass10 = True Then                     '  New image returned load it 
                    Dim total_value As Decimal = 0
                    Dim editrow As String
                    ' The total is rebuilt from the grid text, not the database. Right1 is asked
                    ' for one character fewer than each column 10 text holds, leaving out the
                    ' leading currency sign before Val; for example, "$1200.00" gives 1200. This
                    ' depends on those cells having no digit grouping.
                    For Me_loop = 0 To Record.Rows.Count - 1
                        If Len(Record.Rows(Me_loop).Cells(10).Value) > 0 Then
                            editrow = Right1(Record.Rows(Me_loop).Cells(10).Value, Len(Record.Rows(Me_loop).Cells(10).Value) - 1)
                            total_value = total_value + Val(editrow)

                        End If
                    Next Me_loop
                    Label_Asset.Text = "Total value of loaded Assets " & FormatCurrency(total_value, , , True, TriState.True)
                End If

                ' The portrait is refreshed only when the image column is showing and pass15 is
                ' True. A row whose file is gone shrinks to ColumnHeadersHeight, so it no longer
                ' counts as having a portrait.
                If Record.Columns(2).Visible Then
                    If pass15 = True Then
                        If File.Exists(Portrait_Path & "Asset_" & client_id & ".jpg") Then

                            load_Asset_Image(Preview_image, Portrait_Path & "Asset_" & client_id & ".jpg")

                            Record.Rows(Record.CurrentRow.Index).Cells(2).Value = Preview_image.Image
                            Record.Rows(Record.CurrentRow.Index).Height = Preview_image.Height


                        Else
                            Preview_image.Image = My.Resources.Assets_Blank_Image
                            Record.Rows(Record.CurrentRow.Index).Cells(2).Value = Preview_image.Image
                            Record.Rows(Record.CurrentRow.Index).Height = Record.ColumnHeadersHeight
                        End If
                    End If
                End If

            End If
            Exit Sub

        Catch ex As Exception
            Dim ErrorCatch As String
            ErrorCatch = ""
            err("Asset Edit", ex, ErrorCatch, 0)
        End Try

    End Sub

    Private Sub Record_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Record.CellDoubleClick

        Try
            Dim client_id As Integer

            ' A double-click on the image cell of a row taller than the header opens the portrait
            ' viewer; any other double-click falls through to editing below.
            If Record.Columns(2).Visible Then
                If e.ColumnIndex = 2 Then

                    If e.RowIndex > -1 Then
                        If Record.Rows(e.RowIndex).Height > Record.ColumnHeadersHeight Then
                            client_id = Val(Record.Rows(e.RowIndex).Cells(1).Value)
                            pass1 = client_id


                            If File.Exists(Portrait_Path & "Asset_" & client_id & ".jpg") Then
                                ' PassB carries the portrait path into Asset_Preview, and pass15
                                ' is cleared so only a change made in that dialog triggers the
                                ' reload below.
                                PassB = Portrait_Path & "Asset_" & client_id & ".jpg"
                                pass15 = False

                                Asset_Preview.ShowDialog()

                                If Record.Columns(2).Visible Then
                                    If pass15 = True Then
                                        If File.Exists(Portrait_Path & "Asset_" & client_id & ".jpg") Then

                                            load_Asset_Image(Preview_image, Portrait_Path & "Asset_" & client_id & ".jpg")

                                            Record.Rows(Record.CurrentRow.Index).Cells(2).Value = Preview_image.Image
                                            Record.Rows(Record.CurrentRow.Index).Height = Preview_image.Height

                                        Else
                                            Preview_image.Image = My.Resources.Assets_Blank_Image
                                            Record.Rows(Record.CurrentRow.Index).Cells(2).Value = Preview_image.Image
                                            Record.Rows(Record.CurrentRow.Index).Height = Record.ColumnHeadersHeight

                                        End If


                                    End If
                                End If
                                ' Exit Sub keeps a portrait double-click from also opening the
                                ' edit dialog.
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If

            ' Any column except the checkbox column 0 opens the editor, including image cells of
            ' rows that have no portrait.
            If e.ColumnIndex > 0 Then

                Edit_Asset()

            End If

        Catch ex As Exception
            Dim ErrorCatch As String
            ErrorCatch = ""
            err("Asset Record Double Click", ex, ErrorCatch, 0)
        End Try
    End Sub

    Private Sub ToolStripButton_Alerts_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Alerts.Click
        ' The alerts dialog needs the same network lock as loading assets; a refused lock stops it
        ' before it opens.
        If Not Asset_Network_lock Then If Network_Test() = -1 Then Exit Sub

        Asset_Alerts_Configure.ShowDialog()


    End Sub

    Private Sub Report_tree_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles Report_tree.AfterSelect
        On Error Resume Next
        Dim fnd As Integer

        ' Report nodes are named "R" plus the report number, so "R12" selects report 12. Any other
        ' node leaves fnd at 0, which hides the preview and resets Selected_report_To_run to 0.
        If Left1(e.Node.Name, 1) = "R" Then
            Selected_report_To_run = Val(Right1(e.Node.Name, Len(e.Node.Name) - 1))
            fnd = True

        End If


        Load_asset_Preview(fnd)
    End Sub

    ''' <summary>
    ''' fnd False shows the cover, clears the selected report and turns off the process and format
    ''' buttons. Any other value shows the preview file of Selected_report_To_run if one exists, and
    ''' otherwise the cover; in both of those cases the buttons stay on.
    ''' </summary>
    Sub Load_asset_Preview(ByVal fnd As Integer)
        Dim cfile As String = ""

        If fnd = False Then
            Preview_cover.Visible = True
            Preview_Report.Visible = False
            Selected_report_To_run = 0

            ToolStripButton_process.Enabled = False
            ToolStripButton_format.Enabled = False
            Exit Sub
        End If

        ToolStripButton_process.Enabled = True
        ToolStripButton_format.Enabled = True


        ' A user preview file is preferred; the shared Preview_Path copy is used only when the
        ' user file does not exist.
        cfile = Preview_Path_User & CStr(Selected_report_To_run) & ".Rjg"

        If Not File.Exists(cfile) Then
            cfile = Preview_Path & CStr(Selected_report_To_run) & ".Rjg"
        End If

        If File.Exists(cfile) Then

            Dim fs As System.IO.FileStream

            ' The file is opened read-only, and the Finally below closes it whether or not
            ' decoding succeeds.
            fs = New System.IO.FileStream(cfile, IO.FileMode.Open, IO.FileAccess.Read)

            Try
                Dim Old_Image As Image = Preview_Report.Image

                'Load the PictureBox control with an image from the filestream.
                Using Loaded_image As System.Drawing.Image = System.Drawing.Bitmap.FromStream(fs)
                    ' GDI+ images made from a stream need that stream to stay open for their whole
                    ' life. Copying into a new Bitmap frees the image from the stream, so the
                    ' stream can be closed in Finally.
                    Preview_Report.Image = New Bitmap(Loaded_image)
                End Using

                ' The previous image is disposed only after the new one is in place, so the
                ' PictureBox never holds a disposed image.
                If Old_Image IsNot Nothing Then Old_Image.Dispose()
            Finally
                'Close the FileStream object.
                fs.Close()

                'Dispose of the FileStream resources.
                fs.Dispose()
            End Try

            Preview_cover.Visible = False

            Preview_Report.Visible = True
            Preview_Background.Visible = True

            Exit Sub
        End If



        ' With no preview file found, the cover and background are reset to the hidden-report
        ' look, while the process and format buttons stay enabled.
        Preview_cover.Visible = True

        Preview_Report.Visible = False

        Preview_Background.Visible = False

    End Sub
    Private Sub Report_tree_BeforeCollapse(sender As Object, e As TreeViewCancelEventArgs) Handles Report_tree.BeforeCollapse

        ' Folder nodes, named with a leading "F", use image 0 when collapsed and image 1 when
        ' expanded.
        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 0
            e.Node.SelectedImageIndex = 0
        End If

    End Sub

    Private Sub Report_tree_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles Report_tree.BeforeExpand

        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 1
            e.Node.SelectedImageIndex = 1
        End If

    End Sub

    Private Sub Report_tree_DoubleClick(sender As Object, e As EventArgs) Handles Report_tree.DoubleClick

        ' Selected_report_To_run is used as a Boolean, so any non-zero report number runs and 0
        ' does nothing.
        If Selected_report_To_run Then
            ToolStripButton_Process_Click(sender, Dummy)
        End If

    End Sub


    Private Sub Report_tree_KeyDown(sender As Object, e As KeyEventArgs) Handles Report_tree.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' The same Enter key also reaches Report_tree_KeyPress, which expands or collapses the
            ' selected node.
            Report_tree_DoubleClick(sender, Dummy)
        End If

    End Sub


    Private Sub Report_tree_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Report_tree.KeyPress

        ' Enter on an expanded node collapses it. Otherwise the whole tree is collapsed so only
        ' the chosen branch opens; the node is kept in A first because CollapseAll can move the
        ' selection.
        If (Char.ToUpper(e.KeyChar) = Chr(13)) Then
            If Report_tree.SelectedNode Is Nothing Then Exit Sub
            If Report_tree.SelectedNode.IsExpanded = True Then
                Report_tree.SelectedNode.Collapse()
            Else
                Dim A As Object = Report_tree.SelectedNode

                Report_tree.CollapseAll()

                Report_tree.SelectedNode = A

                Report_tree.SelectedNode.Expand()

            End If
        End If

    End Sub

    Private Sub ToolStripButton_Process_Click(sender As Object, e As EventArgs) Handles ToolStripButton_process.Click

        Try

            ' A report must be chosen, and Pre_Flight_asset_Test must not return -1, before any
            ' report setup runs.
            If Selected_report_To_run = 0 Then
                MsgBox("Please select a report to run before continuing", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Pre_Flight_asset_Test() = -1 Then Exit Sub

            Report_Preview_button_show = True

            Report_Pre_Setup()
            ' Report_Mode_Operation is set right after Report_Pre_Setup and before the viewer
            ' opens. Using disposes the viewer when its modal dialog returns.
            Report_Mode_Operation = 12
            Using Report_Viewer As New Report_Viewer
                Report_Viewer.ShowDialog()
            End Using
        Catch ex As Exception
            Dim ErrorCatch As String
            ErrorCatch = ""
            err("Asset Main Report Area Process", ex, ErrorCatch, 0)
        End Try
    End Sub

    Private Sub A_Assets_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The report tree is built on the first Shown event only. DoEvents lets the form finish
        ' painting before the tree build starts.
        If loaded <> True Then
            loaded = True
            Application.DoEvents()
            Build_Asset_Report_tree(Report_tree, ImageList1)
        End If
    End Sub
    ''' <summary>
    ''' View Advanced format options     
    ''' </summary>
    Private Sub ToolStripButton_format_Click(sender As Object, e As EventArgs) Handles ToolStripButton_format.Click
        ' Format_Window_Mode 3 is set before Format_Page opens. If the dialog leaves
        ' Format_Load_Now True, it is cleared first so the next format visit starts fresh, and
        ' then the report runs at once.
        Format_Window_Mode = 3
        Format_Page.ShowDialog()

        If Format_Load_Now = True Then
            Format_Load_Now = 0
            ToolStripButton_Process_Click(sender, Dummy)
        End If

    End Sub

    Private Sub ToolStripButton_Stocktake_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Stocktake.Click
        ' The stocktake dialog uses the same lock rule as loading assets.
        If Not Asset_Network_lock Then If Network_Test() = -1 Then Exit Sub

        Asset_StockTake_Load.ShowDialog()


    End Sub

    Private Sub Record_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Record.CellMouseEnter
        Try

            ' The hand cursor shows only over image cells of rows taller than the header, which
            ' are the rows a double-click will open. Any error falls back to the default cursor.
            If Record.Columns(2).Visible Then
                If e.RowIndex > -1 Then
                    If e.ColumnIndex = 2 Then
                        If e.RowIndex > -1 Then

                            If Record.Rows(e.RowIndex).Height > Record.ColumnHeadersHeight Then
                                Record.Cursor = Cursors.Hand
                            Else
                                Record.Cursor = Cursors.Default


                            End If
                        End If
                    Else
                        Record.Cursor = Cursors.Default
                    End If
                End If


            End If

        Catch ex As Exception
            Record.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Record_KeyDown(sender As Object, e As KeyEventArgs) Handles Record.KeyDown
        If e.KeyCode = Keys.Enter Then

            ' Enter flips the current row's tag and moves the counter by one either way; the
            ' toolbar buttons are left as they are.
            If Record.Rows(Record.CurrentRow.Index).Cells(0).Value = False Then
                Record.Rows(Record.CurrentRow.Index).Cells(0).Value = True
                Tag_Amount.Text = Val(Tag_Amount.Text) + 1
            Else
                Record.Rows(Record.CurrentRow.Index).Cells(0).Value = False
                Tag_Amount.Text = Val(Tag_Amount.Text) - 1

            End If

        End If
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Applies one compliance date to every tagged real row. The tag count goes out in pass3 and
    ''' pass1 starts at 0; after Asset_Compliance_Change, pass1 = 1 cancels and PassA holds the
    ''' date.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Compliance.Click

        Try

            Dim client_id As Integer
            Dim tagged_a_lit As Integer
            Dim tagged_no As Integer = 0
            Dim Use_date As String
            Dim Asset_id As Integer


            tagged_a_lit = 0

            ' Tags are counted from the grid itself, not from Tag_Amount, and only rows with
            ' column 3 text count.
            For Me_loop = 0 To Record.Rows.Count - 1

                If Record(0, Me_loop).Value = True Then
                    If Len(Record(3, Me_loop).Value) > 0 Then
                        tagged_a_lit = True
                        tagged_no = tagged_no + 1
                    End If
                End If
            Next Me_loop

            If tagged_a_lit = False Then
                client_id = MsgBox("Please Tag at least one Asset for changing the compliance date", MsgBoxStyle.Information, Pc)
                Exit Sub
            Else

                pass3 = tagged_no
                pass1 = 0 'compliance_a

                Asset_Compliance_Change.ShowDialog()
                If pass1 = 1 Then Exit Sub

                Cloud_Data = ""
                ' PassA is written to the database and grid as it is, while a converted copy goes
                ' into each cloud line "5☺<id>☺<date>". The lines are joined with Carriage_R.
                Use_date = Convert_Date_For_Cloud(PassA)

                For Me_loop = 0 To Record.Rows.Count - 1

                    If Record(0, Me_loop).Value = True Then
                        If Len(Record(3, Me_loop).Value) > 0 Then
                            Asset_id = Record.Rows(Me_loop).Cells(1).Value

                            If Cloud_Active = True Then
                                If Len(Cloud_Data) = 0 Then
                                    Cloud_Data = Cloud_Data & "5☺" & Asset_id & "☺" & Use_date
                                Else
                                    Cloud_Data = Cloud_Data & Carriage_R & "5☺" & Asset_id & "☺" & Use_date

                                End If

                            End If

                            ' Only an existing compliance row is edited, and any SaveSE error is
                            ' ignored. Column 14 of the grid is updated in either case.
                            OpenSE("SELECT * FROM [Tbl_asset_Compliance] WHERE [asset_id] =" & Asset_id & ";")

                            If MaxRowSE > -1 Then

                                EditSE("compliance", 0, PassA)

                            End If

                            Try
                                SaveSE()
                            Catch ex As Exception

                            End Try
                            Record.Rows(Me_loop).Cells(14).Value = PassA   ' Compliance 

                        End If
                    End If
                Next Me_loop

                If Cloud_Active = True Then
                    If Len(Cloud_Data) > 0 Then
                        ' All cloud lines from the loop go out in one Create_Cloud_Asset call;
                        ' nothing is sent when no asset was changed.
                        Create_Cloud_Asset(Cloud_Data)
                    End If
                End If

                MsgBox("All Compliance Date changes have been completed", MsgBoxStyle.Information, Pc)

            End If

            Exit Sub


        Catch ex As Exception

            Dim ErrorCatch As String
            ErrorCatch = ""
            err("Compliance change Asset", ex, ErrorCatch, 0)

        End Try

    End Sub

    ''' <summary>
    ''' Changes the value of each tagged real row by a percentage. The tag count goes out in pass3
    ''' and pass1 starts at 0; after Asset_Depreciate_Change, pass1 = 1 cancels. pass2 is the
    ''' percent, pass6 = 0 chooses a reduction, pass4 gives years for the age test and pass5 True
    ''' rounds to a whole number.
    ''' </summary>
    Private Sub ToolStrip_Depreciate_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Depreciation.Click

        Try

            Dim client_id As Integer
            Dim tagged_a_lit As Integer
            Dim tagged_no As Integer = 0
            Dim Asset_id As Integer
            Dim Use_percent As Single
            Cloud_Data = ""


            tagged_a_lit = 0

            For Me_loop = 0 To Record.Rows.Count - 1

                If Record(0, Me_loop).Value = True Then
                    If Len(Record(3, Me_loop).Value) > 0 Then
                        tagged_a_lit = True
                        tagged_no = tagged_no + 1
                    End If
                End If
            Next Me_loop


            If tagged_a_lit = False Then
                client_id = MsgBox("Please Tag at least one Asset for changing the Depreciation amount", MsgBoxStyle.Information, Pc)
                Exit Sub
            Else

                pass3 = tagged_no
                pass1 = 0 'depreciate

                Asset_Depreciate_Change.ShowDialog()

                If pass1 = 1 Then Exit Sub

                For Me_loop = 0 To Record.Rows.Count - 1

                    If Record(0, Me_loop).Value = True Then
                        If Len(Record(3, Me_loop).Value) > 0 Then

                            Asset_id = Record.Rows(Me_loop).Cells(1).Value

                            ' The value is read back from the column 10 text, and only values
                            ' above 0 are changed.
                            Dim value_1 As Single = Record.Rows(Me_loop).Cells(10).Value
                            If value_1 > 0 Then
                                ' pass2 of 10 gives a factor of 0.1. A value of 1000 then becomes
                                ' 900 when reduced and 1100 when increased.
                                Use_percent = (pass2 / 100)

                                Dim temp As Single

                                If pass6 = 0 Then
                                    '   minus usage
                                    temp = value_1 - (value_1 * Use_percent)
                                    ' A reduced value below pass3 becomes 0, and so does any asset
                                    ' whose acquisition date in column 12 is more than 365 × pass4
                                    ' days old; for example, pass4 = 3 means over 1095 days. A
                                    ' date that cannot be read is skipped by the empty Catch.
                                    If temp < pass3 Then
                                        temp = 0
                                    End If
                                    Try


                                        If Len(Record.Rows(Me_loop).Cells(12).Value) > 0 Then
                                            Dim Aquisition As Date
                                            Aquisition = Record.Rows(Me_loop).Cells(12).Value
                                            If Convert.ToInt32(Now().Subtract(Aquisition).Days) > (365 * pass4) Then
                                                temp = 0
                                            End If
                                        End If
                                    Catch ex As Exception
                                    End Try
                                    ' The jump skips the increase line, so a reduction is never
                                    ' followed by an increase.
                                    GoTo calc_value


                                End If

                                '   plus usage
                                temp = value_1 + (value_1 * Use_percent)

calc_value:
                                If pass5 = True Then
                                    ' CInt rounds to the nearest whole number with halves going to
                                    ' the even number, so 900.6 gives 901 and 900.5 gives 900.
                                    temp = CInt(temp)
                                End If

                                OpenSE("SELECT * FROM [Tbl_asset] WHERE [asset_id] =" & Asset_id & ";")

                                If MaxRowSE > -1 Then

                                    Dim swer As String
                                    ' Str puts a leading space before a positive number, and Val
                                    ' ignores that space. A trailing ".00", if present, is removed
                                    ' so the cloud line carries the shorter text.
                                    swer = Str(temp)

                                    If Len(swer) > 0 Then
                                        Try
                                            If Right1(swer, 3) = ".00" Then
                                                swer = Left1(swer, Len(swer) - 3)
                                            End If
                                        Catch ex As Exception
                                        End Try
                                    End If


                                    EditSE("Asset_Value", 0, Val(swer))

                                    Try
                                        SaveSE()
                                    Catch ex As Exception
                                        ' A failed save is reported, and Continue For skips this
                                        ' row's cloud line and grid update, so neither shows a
                                        ' value that was not stored.
                                        Dim ErrorCatch As String = ""
                                        err("Depreciation change Asset", ex, ErrorCatch, 0)
                                        Continue For
                                    End Try

                                    If Cloud_Active = True Then
                                        If Len(Cloud_Data) = 0 Then
                                            ' Each cloud line has the form "6☺<id>☺<new value>".
                                            Cloud_Data = Cloud_Data & "6☺" & Asset_id & "☺" & swer
                                        Else
                                            Cloud_Data = Cloud_Data & Carriage_R & "6☺" & Asset_id & "☺" & swer

                                        End If

                                    End If

                                    Record.Rows(Me_loop).Cells(10).Value = FormatCurrency(Val(swer), , , True, TriState.False)      '   new value

                                End If


                            End If


                        End If
                    End If

                Next Me_loop


                Dim editrow As String

                Dim reformat As Decimal = 0

                ' The label total is rebuilt from column 10 in the same way as in Edit_Asset,
                ' using every row, tagged or not.
                For Me_loop = 0 To Record.Rows.Count - 1

                    If Len(Record.Rows(Me_loop).Cells(10).Value) > 0 Then
                        editrow = Right1(Record.Rows(Me_loop).Cells(10).Value, Len(Record.Rows(Me_loop).Cells(10).Value) - 1)
                        reformat = reformat + Val(editrow)
                    End If


                Next Me_loop

                If Cloud_Active = True Then
                    If Len(Cloud_Data) > 0 Then
                        Create_Cloud_Asset(Cloud_Data)
                    End If
                End If

                Label_Asset.Text = "Total value of loaded Assets " & FormatCurrency(reformat, , , True, TriState.True)

                MsgBox("All Depreciation changes are now completed", MsgBoxStyle.Information, Pc)
            End If

            Exit Sub


        Catch ex As Exception

            Dim ErrorCatch As String
            ErrorCatch = ""
            err("Depreciation change Asset", ex, ErrorCatch, 0)

        End Try

    End Sub

    Private Sub ToolStripButton_Delete_DoubleClick(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' Writes group data to each tagged real row. Before the dialog, pass2 = True (-1) and PassA =
    ''' "" act as "no change" markers and pass3 carries the tag count; after Asset_Tag_Group, pass1
    ''' True cancels. Ids above 0 in pass2, pass3 and pass4 and non-empty PassA to PassE are then
    ''' applied.
    ''' </summary>
    Private Sub ToolStripButton_Group_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Group.Click

        Try

            Dim client_id As Integer
            Dim tagged_a_lit As Integer
            Dim tagged_no As Integer = 0
            Dim Use_date1 As String
            Dim Use_date2 As String
            Dim Use_date3 As String
            Dim Use_date4 As String
            Dim Asset_id As Integer
            Dim Test As Integer
            tagged_a_lit = 0

            For Me_loop = 0 To Record.Rows.Count - 1

                If Record(0, Me_loop).Value = True Then
                    If Len(Record(3, Me_loop).Value) > 0 Then
                        tagged_a_lit = True
                        tagged_no = tagged_no + 1
                    End If
                End If
            Next Me_loop

            If tagged_a_lit = False Then
                client_id = MsgBox("Please Tag at least one Asset before tagging with new data.", MsgBoxStyle.Information, Pc)
                Exit Sub
            Else

                pass2 = True

                PassA = ""
                pass3 = tagged_no

                Asset_Tag_Group.ShowDialog()
                If pass1 = True Then Exit Sub

                Cloud_Data = ""

                For Me_loop = 0 To Record.Rows.Count - 1

                    If Record(0, Me_loop).Value = True Then
                        If Len(Record(3, Me_loop).Value) > 0 Then
                            Asset_id = Record.Rows(Me_loop).Cells(1).Value
                            ' The compliance table is opened when a category id or a compliance
                            ' date came back. The category is written only for ids above 0, so -1
                            ' leaves it unchanged.
                            If pass2 > -1 Or PassA > "" Then

                                OpenSE("SELECT * FROM [Tbl_asset_Compliance] WHERE [asset_id] =" & Asset_id & ";")

                                If MaxRowSE > -1 Then
                                    If PassA > "" Then

                                        EditSE("compliance", 0, PassA)

                                        Record.Rows(Me_loop).Cells(14).Value = PassA

                                    End If


                                    If pass2 > 0 Then
                                        EditSE("Category_id", 0, pass2)
                                        ' The display texts come back separately: PassI for
                                        ' category, Passj for status and PassK for location. They
                                        ' are written into columns 4, 5 and 6.
                                        Record.Rows(Me_loop).Cells(4).Value = PassI

                                    End If

                                End If


                                Try
                                    SaveSE()
                                Catch ex As Exception

                                End Try



                            End If
                            ' Test becomes -1 when any asset field is edited, and the row is saved
                            ' only in that case.
                            Test = 0

                            OpenSE("SELECT * FROM [Tbl_asset] WHERE [asset_id] =" & Asset_id & ";")

                            If MaxRowSE > -1 Then
                                If pass3 > 0 Then
                                    EditSE("Status_id", 0, pass3)
                                    Record.Rows(Me_loop).Cells(5).Value = Passj
                                    Test = -1
                                End If


                                If pass4 > 0 Then
                                    EditSE("Location_id", 0, pass4)

                                    Record.Rows(Me_loop).Cells(6).Value = PassK
                                    Test = -1
                                End If

                                If PassB > "" Then
                                    EditSE("Used_BY", 0, PassB)

                                    Record.Rows(Me_loop).Cells(7).Value = PassB
                                    Test = -1
                                End If

                                If PassC > "" Then
                                    EditSE("added", 0, PassC)

                                    Record.Rows(Me_loop).Cells(11).Value = PassC
                                    Test = -1
                                End If

                                If PassD > "" Then
                                    EditSE("Acquisition", 0, PassD)
                                    Record.Rows(Me_loop).Cells(12).Value = PassD
                                    Test = -1
                                End If

                                If PassE > "" Then
                                    EditSE("Warranty", 0, PassE)

                                    Record.Rows(Me_loop).Cells(13).Value = PassE
                                    Test = -1
                                End If

                                If Test = True Then

                                    Try
                                        SaveSE()
                                    Catch ex As Exception
                                    End Try

                                End If

                            End If

                            ' Dates are converted for the cloud only when given; an empty one
                            ' stays empty so the receiving side can tell that it was not changed.
                            If Len(PassA) = 0 Then
                                Use_date1 = ""
                            Else
                                Use_date1 = Convert_Date_For_Cloud(PassA)
                            End If
                            If Len(PassC) = 0 Then
                                Use_date2 = ""
                            Else
                                Use_date2 = Convert_Date_For_Cloud(PassC)
                            End If
                            If Len(PassD) = 0 Then
                                Use_date3 = ""
                            Else
                                Use_date3 = Convert_Date_For_Cloud(PassD)
                            End If
                            If Len(PassE) = 0 Then
                                Use_date4 = ""
                            Else
                                Use_date4 = Convert_Date_For_Cloud(PassE)
                            End If
                            If Cloud_Active = True Then
                                If Len(Cloud_Data) = 0 Then
                                    ' Each line is
                                    ' "4☺id☺compliance☺category☺status☺location☺user☺added☺acquisition☺warranty",
                                    ' always with ten fields, even when some are empty.
                                    Cloud_Data = Cloud_Data & "4☺" & Asset_id & "☺" & Use_date1 & "☺" & pass2 & "☺" & pass3 & "☺" & pass4 & "☺" & PassB & "☺" & Use_date2 & "☺" & Use_date3 & "☺" & Use_date4
                                Else
                                    Cloud_Data = Cloud_Data & Carriage_R & "4☺" & Asset_id & "☺" & Use_date1 & "☺" & pass2 & "☺" & pass3 & "☺" & pass4 & "☺" & PassB & "☺" & Use_date2 & "☺" & Use_date3 & "☺" & Use_date4
                                End If
                            End If
                        End If

                    End If

                Next Me_loop

                If Cloud_Active = True Then
                    If Len(Cloud_Data) > 0 Then
                        Create_Cloud_Asset(Cloud_Data)
                    End If
                End If

                MsgBox("All tagged assets have been update with new data", MsgBoxStyle.Information, Pc)

            End If

            Exit Sub


        Catch ex As Exception
            Dim ErrorCatch As String
            ErrorCatch = ""
            err("Data Tag Asset", ex, ErrorCatch, 0)
        End Try
    End Sub

    Private Sub Record_Sorted(sender As Object, e As EventArgs) Handles Record.Sorted

        ' The flag is on only while DoEvents handles the messages left by the sort, so
        ' Record_CellContentClick ignores them.
        Sorting_list_manually = True

        Application.DoEvents()

        Sorting_list_manually = False


    End Sub

    ''' <summary>
    ''' Deletes each tagged real row after a confirmation that shows the count, then removes its
    ''' portrait file, sends one cloud delete line and finally takes the rows out of the grid.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Delete.Click
        Try
            Dim client_id As Integer
            Dim tagged_a_lit As Integer
            Dim tagged_no As Integer = 0
            Dim Asset_id As Integer

            tagged_a_lit = 0

            For Me_loop = 0 To Record.Rows.Count - 1

                If Record(0, Me_loop).Value = True Then
                    If Len(Record(3, Me_loop).Value) > 0 Then
                        tagged_a_lit = True
                        tagged_no = tagged_no + 1
                    End If
                End If
            Next Me_loop

            If tagged_a_lit = False Then
                client_id = MsgBox("Please Tag at least one Asset for deleting", MsgBoxStyle.Information, Pc)
                Exit Sub
            Else


                ' vbNo ends the handler before any database change.
                client_id = MsgBox("Please confirm you wish to remove " & tagged_no & " Asset items", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc)
                If client_id = vbNo Then Exit Sub

                ' The delete record is a single line: "3" followed by ☺ and each asset id, e.g.
                ' "3☺12☺40". Because it never starts empty, the length test below looks for at least one id.
                Cloud_Data = "3"

                For Me_loop = 0 To Record.Rows.Count - 1

                    If Record(0, Me_loop).Value = True Then
                        If Len(Record(3, Me_loop).Value) > 0 Then
                            Asset_id = Record.Rows(Me_loop).Cells(1).Value

                            OpenSE("SELECT * FROM [Tbl_asset] WHERE [asset_id] =" & Asset_id & ";")

                            DeleteAllRowsSE()
                            Try
                                SaveSE()
                            Catch ex As Exception
                                ' A row whose delete failed is untagged, so it stays in the grid
                                ' and is left out of the cloud line.
                                Record(0, Me_loop).Value = False
                                Dim ErrorCatch As String = ""
                                err("Asset Delete", ex, ErrorCatch, 0)
                                Continue For
                            End Try

                            Cloud_Data = Cloud_Data & "☺" & Asset_id

                            ' The portrait file is removed only after the database delete has been
                            ' saved.
                            If File.Exists(Portrait_Path & "Asset_" & Asset_id & ".jpg") Then
                                File.Delete(Portrait_Path & "Asset_" & Asset_id & ".jpg")
                            End If


                        End If

                    End If
                Next Me_loop

                If Cloud_Active = True Then
                    If Len(Cloud_Data) > 1 Then
                        Create_Cloud_Asset(Cloud_Data)
                    End If
                End If
End_Loop:

                ' Removing a row shifts the rows after it up by one, so after each removal the
                ' scan restarts at row 0 through End_Loop. The While ends when a full pass finds
                ' no tagged row. For example, with rows 1 and 3 tagged, row 1 goes first, old row
                ' 3 becomes row 2 and goes on the next pass.
                While (True)

100:

                    For my_move = 0 To Record.Rows.Count - 1
                        If Record(0, my_move).Value = True Then
                            Record.Rows.Remove(Record.Rows(my_move))
                            GoTo End_Loop
                        End If

                    Next my_move

                    Exit While

                End While


                ' Every tagged row is now removed or untagged, so the counter is reset to "0" and
                ' the tagging drop-down is turned off.
                ToolStripDropTaging.Enabled = False
                Tag_Amount.Text = "0"
                MsgBox("Asset(s) have now been deleted", MsgBoxStyle.Information, Pc)

            End If
            Exit Sub

        Catch ex As Exception
            Dim ErrorCatch As String
            ErrorCatch = ""
            err("Asset Delete", ex, ErrorCatch, 0)
        End Try
    End Sub

    Private Sub Preview_Report_Click_1(sender As Object, e As EventArgs) Handles Preview_Report.Click
        ' The file lookup matches Load_asset_Preview, user path first. Full_Preview opens only
        ' when a preview file exists.
        On Error Resume Next

        Dim cfile As String = ""

        cfile = Preview_Path_User & CStr(Selected_report_To_run) & ".Rjg"

        If Not File.Exists(cfile) Then
            cfile = Preview_Path & CStr(Selected_report_To_run) & ".Rjg"
        End If

        If File.Exists(cfile) Then
            Full_Preview.ShowDialog()
        End If

    End Sub

    Private Sub Preview_image_Click(sender As Object, e As EventArgs) Handles Preview_image.Click

    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        ' Both Tutor_Location entries are set before help option 7 is requested, since the call
        ' runs straight after them.
        Tutor_Location(0) = 14
        Tutor_Location(1) = 0

        ToolBox_Help(Me.Tag, 7)
    End Sub
End Class
