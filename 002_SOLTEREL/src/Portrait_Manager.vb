' Lets the user view and replace portrait images for a family and its members, with each image
' stored as a JPEG under Portrait_Path. The Load button builds the family list. Choosing a family
' fills the Record grid with three family portrait rows and one row per person, and each row keeps
' the image path in column 0, a thumbnail in column 1 and a label in column 2. Editing, deleting
' and previewing all work on the grid's current row. A row's height doubles as its "has image"
' flag. When cloud mode is on, changed images are queued for upload and the module flags (pass14,
' pass16, pass1) carry state to and from the editor and webcam dialogs.
Imports SOLTEREL.Startup_Shutdown
Imports SOLTEREL.CommonSub

Public Class Portrait_Manager
    ''' <summary>
    ''' Stays 0 until the Shown event sets it to CInt(True) (-1); the radio-button handlers ignore
    ''' changes before then, so the R_Webcam.Checked set during Load does not rewrite the marker
    ''' file.
    ''' </summary>
    Dim Loaded As Integer

    Private Sub Discipleship_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Requests a cloud save in mode 4 before the webcam is shut down and control goes back to
        ' the main menu.
        Cloud_File_Save_Mode = 4
        Update_Cloud_File = True
        Check_Saving_Cloud_File()    ' catch up with other screens and update
        Close_Down_Webcam()
        Return_To_Main_Menu(Me)
    End Sub

    Private Sub Discipleship_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Sub New()
        ' Scaling is set up before InitializeComponent creates the controls, and the rescale is
        ' applied after they exist, so the order of these three calls matters.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Discipleship_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Setup_Window_Size(Me)
            Setup_Caption(Me)
            LoadHelp(Me)
            Change_To_Arial_10_Font(Record)
            ' The grid starts disabled and grey until a family list has been loaded.
            Turn_Grid_Off()
            ' The marker file's presence, not its contents, remembers that the webcam was last
            ' chosen as the image source.
            If IO.File.Exists(local_setting_path & "Change_Image_Webcam.dat") Then
                R_Webcam.Checked = True
            End If
        Catch ex As Exception
            err("Load Portrait Form", ex, "", 0)
        End Try
    End Sub

    Private Sub ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        Close()
    End Sub

    Private Sub ToolStripMenuItem_Family_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Family.Click
        ToolBox_Family(Me)
    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Groups.Click
        Group_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Manual.Click
        Toolbox_Manual_specific_page(2)
    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Navigate.Click
        ToolBox_Navigate(Me, 32)
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Exit.Click
        Toolbox_Close(0)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 1)
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 2)
    End Sub

    Private Sub HelpIndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpIndexToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 3)
    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 4)
    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 5)
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Scribble_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ToolBox_Scribble_Pad()
    End Sub

    Private Sub ToolStripButton_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Load.Click
        ' load family list
        Try
            ' Clears the grid, list and preview before the progress dialog rebuilds Master_Table,
            ' so no stale rows remain if the build finds nobody.
            Format_Progress_Run = 1
            Record.Rows.Clear()
            people.Items.Clear()
            Large_Preview.Image = Nothing
            Application.DoEvents()
            Sort_Force_Indiviudal_Family_Order = True
            Build_Master_Table_Progress.ShowDialog()
            If Master_Table.Rows.Count > 0 Then
                Sort_Force_Indiviudal_Family_Order = False
                people.Items.Clear()
                For t As Integer = 0 To Master_Table.Rows.Count - 1
                    ' Columns 0 and 1 of each Master_Table row are joined with a space to make the
                    ' display text, and columns 2 and 3 are passed as numbers.
                    ListBuild2(people, Master_Table.Rows(t)(0) & " " & Master_Table.Rows(t)(1), Val(Master_Table.Rows(t)(2)), Val(Master_Table.Rows(t)(3)), -7)
                Next t
            End If
            ' With an empty list, every editing control is disabled so no handler can act on a
            ' missing current row.
            If people.Items.Count = 0 Then
                MsgBox("No people found for loading in", MsgBoxStyle.Information, Pc)
                Panel1.Enabled = False
                people.Enabled = False
                Record.Enabled = False
                Turn_Grid_Off()
            Else
                Turn_Grid_On()
                Panel1.Enabled = True
                people.Enabled = True
                Record.Enabled = True
                If people.Items.Count > 0 Then
                    ' Selecting the first family raises people_SelectedIndexChanged, which fills
                    ' the grid straight away.
                    people.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            err("Load Portrait Data", ex, "", 0)
        End Try
    End Sub

    Sub Turn_Grid_Off()

        On Error Resume Next

        Record.Enabled = False
        Record.Rows.Clear()
        ' Header visual styles must be off for the custom header colours below to show.
        Record.EnableHeadersVisualStyles = False
        Record.ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.LightGray
        Record.ColumnHeadersDefaultCellStyle.ForeColor = System.Drawing.Color.Gray
        Record.BackgroundColor = System.Drawing.Color.LightGray

    End Sub
    Sub Turn_Grid_On()

        On Error Resume Next

        Record.Enabled = True
        Record.EnableHeadersVisualStyles = False
        ' Copies the normal colours from the hidden Dummy_Background grid, then turns visual
        ' styles back on so the headers look like the rest of the program.
        Record.ColumnHeadersDefaultCellStyle.ForeColor = Dummy_Background.ColumnHeadersDefaultCellStyle.ForeColor
        Record.ColumnHeadersDefaultCellStyle.BackColor = Dummy_Background.ColumnHeadersDefaultCellStyle.BackColor
        Record.BackgroundColor = Dummy_Background.BackgroundColor
        Record.EnableHeadersVisualStyles = True
    End Sub

    Private Sub people_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles people.SelectedIndexChanged
        Dim focus_surname As Integer
        Dim fs As Integer
        Dim Image_Image As String
        Dim test As Integer
        Dim Name As String
        Dim letter As String
        Dim pref_name As String
        Dim found As Integer
        Dim id As Integer

        Try
            ' The selected family's ID is kept in pass14, which the save and delete paths later
            ' use as Cloud_Family_ID and for the family timestamp.
            focus_surname = ListItemD2(people, 1, -1)
            pass14 = focus_surname
            Record.Rows.Clear()
            test = -1
            ' Family portraits are named by letter plus family ID, so family 12 gives A12.jpg,
            ' B12.jpg and C12.jpg in Portrait_Path.
            For key = 0 To 2  ' for 3 possible family images - letters A,B,C 
                letter = ""
                pref_name = ""
                If key = 0 Then letter = "A" : pref_name = "Family Portrait 1"
                If key = 1 Then letter = "B" : pref_name = "Family Portrait 2"
                If key = 2 Then letter = "C" : pref_name = "Family Portrait 3"
                Image_Image = Portrait_Path & letter & focus_surname & ".jpg"
                If IO.File.Exists(Image_Image) Then
                    load_Asset_Image(Preview_image, Image_Image)
                    found = 0
                    ' fs records only whether portrait A exists (-1 yes, 0 no), and it sets the
                    ' initial state of the delete button.
                    If key = 0 Then fs = -1
                Else
                    Preview_image.Image = My.Resources.Assets_Blank_Image
                    found = -1
                    If key = 0 Then fs = 0
                End If
                ' A row is added even when no file exists, so every family always gets exactly
                ' three portrait rows, each holding the path where an image would be saved.
                Record.Rows.Add(Image_Image, Preview_image.Image, pref_name)
                test = test + 1
                If found = 0 Then
                    ' Only rows with a real image are made as tall as the thumbnail; blank rows
                    ' keep the default height, which Update_Image_Status later treats as "no
                    ' image".
                    Record.Rows.Item(test).Height = Preview_image.Height
                End If
            Next
            OpenSV("SELECT * FROM [Qry_Registry_Connect_People] WHERE [surname_ID]=" + Trim(Str(focus_surname)) + ";")
            ' MaxRowSV is an inclusive upper bound, so the loop visits rows 0 through MaxRowSV of
            ' the query result.
            For i As Integer = 0 To Startup_Shutdown.MaxRowSV ' Loop round for each found record.
                id = ViewSV("Person_id", i)
                ' Individual portraits are named by person ID alone, so person 57 maps to 57.jpg,
                ' which has no letter prefix and cannot clash with the family files.
                Image_Image = Portrait_Path & id & ".jpg"
                Name = ViewSV("Name", i)
                If IO.File.Exists(Image_Image) Then
                    load_Asset_Image(Preview_image, Image_Image)
                    found = 0
                Else
                    Preview_image.Image = My.Resources.Assets_Blank_Image
                    found = -1
                End If
                Record.Rows.Add(Image_Image, Preview_image.Image, Name)
                test = test + 1
                If found = 0 Then
                    Record.Rows.Item(test).Height = Preview_image.Height
                End If
            Next
            If fs = -1 Then
                btn_delete.Enabled = True
            Else
                btn_delete.Enabled = False
            End If
            ' Runs after the rows are built so the large preview and delete button match whichever
            ' row is now current.
            Update_Image_Status()
        Catch ex As Exception
            err("Portrait Selection Change", ex, "", 0)
        End Try
    End Sub

    Private Sub ToolStripButton_Filters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Filters.Click
        ' format filters
        On Error Resume Next
        Format_Enable_Family_Position = -1
        Format_Filter_Load_Icon = -1
        Format_Filters.ShowDialog()
        ' The filter icon shows as inactive only when all three filter flags are 0.
        If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If
        If Format_Load_Now = True Then
            Format_Load_Now = False
            ' The filter dialog can ask for an immediate reload, and the flag is cleared first so
            ' the reload runs only once.
            ToolStripButton_Load_Click(sender, Dummy)
        End If
    End Sub

    Private Sub Btn_Image_Click(sender As Object, e As EventArgs) Handles Btn_Image.Click
        Dim folder As String
        Dim effect As Integer
        Try
            folder = ""
            If Record.Rows.Count > 0 Then
                If Record.CurrentRow.Index > -1 Then
                    ' Column 0 holds the full target path, even for rows that have no image yet.
                    folder = Record.Item(0, Record.CurrentRow.Index).Value
                End If
            End If
            If folder = "" Then Exit Sub
            ' pass16 is reset so the code below saves or deletes the file only if a dialog sets it
            ' to CInt(True).
            pass16 = 0
            If Radio_Editor.Checked = True Then
                If effect = 0 Then
                    If IO.File.Exists(folder) Then
                        ' The editor works on a temporary copy, Asset_Image_Temp.jpg. Any old copy
                        ' is removed first because File.Copy does not overwrite. With no existing
                        ' image, no copy is made, and the editor starts without a temp file.
                        If IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                            IO.File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                        End If
                        IO.File.Copy(folder, local_setting_path & "Asset_Image_Temp.jpg")
                    End If
                End If
                ' These globals tell the image editor which file and mode it is handling, and the
                ' mode is set back to 0 once the dialog returns.
                pass1 = 165
                Solterel_Image_Mode = 1
                Solterel_Current_Image_File = folder
                Common_Image_Editor.ShowDialog()
                Solterel_Image_Mode = 0
            Else
                ' pass1 is cleared before the webcam dialog opens; if it is still 0 afterwards,
                ' nothing was captured and the method stops without changing any file.
                pass1 = 0
                pass2 = CInt(True)
                FenviVio_WebCam.ShowDialog()
                If pass1 = 0 Then Exit Sub
                pass16 = CInt(True)
            End If
            If pass16 = CInt(True) Then
                Cloud_Porait_Change_Update()
                ' If a temp image exists it replaces the target file and is queued for the cloud.
                ' If there is none, the target is deleted, so this branch deletes the portrait
                ' when the dialog leaves no temp file.
                If IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                    If IO.File.Exists(folder) Then
                        IO.File.Delete(folder)
                    End If
                    IO.File.Copy(local_setting_path & "Asset_Image_Temp.jpg", folder)
                    Cloud_Family_ID = pass14
                    Save_Cloud_Image_File(folder)
                    Application.DoEvents()
                Else
                    If IO.File.Exists(folder) Then
                        IO.File.Delete(folder)
                    End If
                End If
                If IO.File.Exists(folder) Then
                    load_Asset_Image(Preview_image, folder)
                    Record.Rows(Record.CurrentRow.Index).Cells(1).Value = Preview_image.Image
                    ' Setting the row to the thumbnail's height marks it as holding an image; the
                    ' header height marks it as blank.
                    Record.Rows(Record.CurrentRow.Index).Height = Preview_image.Height
                Else
                    Preview_image.Image = My.Resources.Assets_Blank_Image
                    Record.Rows(Record.CurrentRow.Index).Cells(1).Value = Preview_image.Image
                    Record.Rows(Record.CurrentRow.Index).Height = Record.ColumnHeadersHeight
                End If
            End If
            Update_Image_Status()
        Catch ex As Exception
            err("Portrait Add image", ex, "", 0)
        End Try
    End Sub

    Sub Save_Cloud_Image_File(last_file As String)
        Dim last_name As String
        Dim AddressFileName As Integer
        Dim FileOk As Integer
        If Cloud_Active = True Then
            last_name = ""
            ' Scans backwards for the last backslash to get the bare file name, so "...\A12.jpg"
            ' yields "A12.jpg".
            For move As Integer = Len(last_file) To 1 Step -1
                If Mid(last_file, move, 1) = "\" Then
                    last_name = Mid(last_file, move + 1, Len(last_file) - move + 1)
                    Exit For
                End If
            Next move
            ' The first letter picks the cloud area for a family portrait: A goes to 24, B to 30
            ' and C to 31.
            If Left1(last_name, 1) = "A" Then
                FileOk = True
                Cloud_Area = "24"
            End If
            If Left1(last_name, 1) = "B" Then
                FileOk = True
                Cloud_Area = "30"
            End If
            If Left1(last_name, 1) = "C" Then
                FileOk = True
                Cloud_Area = "31"
            End If
            ' FileOk stays 0 unless one of the letter tests set it to True (-1), so only lettered
            ' names take the family path.
            If FileOk = True Then
                Cloud_Stamp = ""
                Cloud_Data = "Add" + "," + last_name
                Cloud_Stamp = Family_Groups_TimeStamp(pass14, Val(Cloud_Area))
                Create_Cloud_Data_Family_File(Cloud_Stamp, Cloud_Data)
            Else
                Cloud_Stamp = ""
                Cloud_Area = "25"
                Cloud_Data = "Add" + "," + last_name
                ' For an individual file such as "57.jpg", the name's length minus four is passed
                ' to Left1 and Val gives the person ID 57, which is used for the timestamp and the
                ' individual cloud record.
                AddressFileName = Val(Left1(last_name, Len(last_name) - 4)) ' strip of .jpg
                Cloud_Stamp = Individual_Groups_TimeStamp(AddressFileName, Val(Cloud_Area))
                Create_Cloud_Data_Individual_File(Cloud_Stamp, Cloud_Data, AddressFileName)
            End If

            ' A copy of the image goes into the shared guest-edit folder under its bare name, and
            ' Update_Cloud_File signals that the cloud file needs saving.
            FileCopy(last_file, Drop_Box_Guest_Edit_File_Folder & last_name)
            Update_Cloud_File = True
        End If
    End Sub

    Private Sub Record_KeyDown(sender As Object, e As KeyEventArgs) Handles Record.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter and a double-click on the grid both open the same edit flow as the Image
            ' button.
            Btn_Image.PerformClick()
        End If
    End Sub

    Private Sub Record_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Record.MouseDoubleClick
        Btn_Image.PerformClick()
    End Sub
    Private Sub Record_SelectionChanged(sender As Object, e As EventArgs) Handles Record.SelectionChanged
        Update_Image_Status()
    End Sub

    ''' <summary>
    ''' Decides from row height alone whether the current row has an image. It then shows or hides
    ''' the large preview, sets the label from column 2 and enables the delete button to match.
    ''' </summary>
    Sub Update_Image_Status()

        On Error Resume Next

        Dim folder As String = ""
        If Record.Rows.Count > 0 Then
            If Record.CurrentRow.Index > -1 Then
                folder = Record.Item(0, Record.CurrentRow.Index).Value
            End If
        End If
        If folder = "" Then Exit Sub
        ' Rows with an image are taller than the header; blank and deleted rows are set to exactly
        ' the header height or keep the default height.
        If Record.Rows.Item(Record.CurrentRow.Index).Height > Record.ColumnHeadersHeight Then
            btn_delete.Enabled = True
            load_preview_file(Large_Preview, folder)
            Large_Preview.Visible = True
            preview_Label.Text = Record.Item(2, Record.CurrentRow.Index).Value
        Else
            btn_delete.Enabled = False
            Large_Preview.Image = Nothing
            Large_Preview.Visible = False
            preview_Label.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Loads the file through a read-only stream and draws a scaled copy into the picture box. The
    ''' old image and the temporary bitmaps are disposed so their memory is released.
    ''' </summary>
    Sub load_preview_file(ByVal PictureBox1 As PictureBox, ByVal fl As String)
        Dim fs As System.IO.FileStream = Nothing
        Try
            fs = New System.IO.FileStream(fl, IO.FileMode.Open, IO.FileAccess.Read)
            PictureBox1.SizeMode = PictureBoxSizeMode.Normal
            Dim PicHeight As Integer = PictureBox1.Height
            Dim PicWidth As Integer = PictureBox1.Width
            Dim MyImage As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
            Dim iHeight As Integer = MyImage.Height
            Dim iWidth As Integer = MyImage.Width
            Dim iScale As Single = 1
            ' The scale only ever shrinks the image. A 400x300 image in a 200x150 box gets 0.5 and
            ' becomes 200x150. An 800x300 image first gets 0.5, but 400 is wider than 200, so the
            ' scale becomes 0.25 and the result is 200x75.
            If iHeight > PicHeight Then iScale = PicHeight / iHeight
            If iWidth * iScale > PicWidth Then iScale = PicWidth / iWidth
            Dim OldImage As System.Drawing.Image = PictureBox1.Image
            PictureBox1.Image = MyImage
            Dim loImage As New System.Drawing.Bitmap(PictureBox1.Image)
            Dim lnWidth As Integer = loImage.Width * iScale
            Dim lnHeight As Integer = loImage.Height * iScale
            Dim loThumb As New System.Drawing.Bitmap(lnWidth, lnHeight)
            Dim loGraphic As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(loThumb)
            ' The copy is drawn one pixel larger than the thumbnail in each direction so the right
            ' and bottom edges are fully covered.
            loGraphic.DrawImage(loImage, 0, 0, loThumb.Width + 1, loThumb.Height + 1)
            PictureBox1.Image = loThumb
            loGraphic.Dispose()
            loImage.Dispose()
            MyImage.Dispose()
            If OldImage IsNot Nothing Then OldImage.Dispose()
            PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
            fs.Close()
        Catch ex As Exception
            err("Portrait Image window load preview", ex, "", 0)
            ' Failure handling for the preview: log the error and close the form.
            Close()
        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub


    Private Sub Record_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Record.CellContentClick

    End Sub

    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click
        Try
            ' Answering No leaves the file and grid untouched.
            If MsgBox("Please confirm that you wish to remove this attached image", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then Exit Sub
            Dim folder As String = ""
            If Record.Rows.Count > 0 Then
                If Record.CurrentRow.Index > -1 Then
                    folder = Record.Item(0, Record.CurrentRow.Index).Value
                End If
            End If
            If folder = "" Then Exit Sub
            If IO.File.Exists(folder) Then
                IO.File.Delete(folder)
            End If
            ' The family ID from pass14 is passed on so the cloud deletion is linked to the
            ' selected family.
            Cloud_Family_ID = pass14
            SOLTEREL_Delete_Cloud_Image_File(folder)
            Preview_image.Image = My.Resources.Assets_Blank_Image
            Record.Rows(Record.CurrentRow.Index).Cells(1).Value = Preview_image.Image
            ' Reducing the row to header height marks it as blank for Update_Image_Status.
            Record.Rows(Record.CurrentRow.Index).Height = Record.ColumnHeadersHeight
            Update_Image_Status()
        Catch ex As Exception
            err("Portrait Delete Image", ex, "", 0)
        End Try
    End Sub

    Private Sub Radio_Editor_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_Editor.CheckedChanged

        On Error Resume Next
        If Loaded = CInt(False) Then Exit Sub
        ' Choosing the editor removes the marker, so the next load starts with the editor
        ' selected.
        If IO.File.Exists(local_setting_path & "Change_Image_Webcam.dat") Then
            IO.File.Delete(local_setting_path & "Change_Image_Webcam.dat")
        End If

    End Sub

    Private Sub R_Webcam_CheckedChanged(sender As Object, e As EventArgs) Handles R_Webcam.CheckedChanged

        On Error Resume Next
        If Loaded = CInt(False) Then Exit Sub
        ' The marker is written only if it is missing; the current time is its content, but only
        ' its existence is checked.
        If IO.File.Exists(local_setting_path & "Change_Image_Webcam.dat") Then
            Exit Sub
        End If
        Dim fs As New IO.StreamWriter(local_setting_path & "Change_Image_Webcam.dat")
        fs.WriteLine(Now)
        fs.Close() : fs.Dispose()

    End Sub

    Private Sub Portrait_Manager_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Loaded = CInt(True)
        ' Portraits cannot be edited over the cloud unless the host has images enabled, so the
        ' form closes once Show has returned (Mono runs Shown inside Show, before the main menu hides).
        If Cloud_Active = True Then
            ' When cloud mode is on and portraits are not enabled by the host, the user is told
            ' why and the form closes.
            If Cloud_Portrait_Active = 0 Then
                MsgBox("Unable to Add / Edit Portraits." & Carriage_R_D & "This is because the Cloud Host program operating at the church office does not have Images enabled within its setup area." & Carriage_R_D &
"To enable Images over the Cloud network request the church office to enable this option in the Cloud Host program.", MsgBoxStyle.Information, Pc)
                BeginInvoke(New MethodInvoker(AddressOf Close))
            End If
        End If

    End Sub

    Private Sub Large_Preview_Click(sender As Object, e As EventArgs) Handles Large_Preview.Click

    End Sub

    Private Sub Large_Preview_DoubleClick(sender As Object, e As EventArgs) Handles Large_Preview.DoubleClick
        ' Double-clicking the large preview opens the edit flow for the current row, the same as
        ' the Image button.
        Btn_Image.PerformClick()
    End Sub
End Class
