''' <summary>
''' Lists the adults who may pick up one student, or drop them off when pass4 is 1 on entry, and
''' lets the user open an adult's properties or choose one. Input arrives through shared
''' SOLTEREL.Startup_Shutdown fields read in Load: pass1 is the student id, pass3 the student mode
''' and PassA the child's name. Shown runs load_Records once, which merges two query results into
''' the Pickup grid with a portrait per adult. Results go back through the same shared fields:
''' choosing an adult leaves their given name and surname in PassA and PassB, Close sets pass4 to -1
''' and Button2 sets it to 5.
''' </summary>
Public Class Sign_In_Out_Add_Pickup
    ''' <summary>
    ''' Guard for the Shown handler, so records are loaded only on the first Shown event.
    ''' </summary>
    Private loaded As Integer
    Private Student_id As Integer
    Private Student_mode As Integer
    Private Student_person_id As Integer
    Private Child_Name As String

    Private Sub Btn_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Close.Click
        ' Leaves -1 in pass4 as this button's result. Button2 leaves 5, and Load has already set
        ' pass4 to 0.
        SOLTEREL.Startup_Shutdown.pass4 = -1
        Me.Close()
    End Sub

    Private Sub Sign_In_Out_View_Pickup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub Sign_In_Out_View_Pickup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Sign_In_Out_View_Pickup_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' When pass4 is 1 on entry, captions switch to drop-off wording and help tag 403 is used.
        ' Otherwise the designer's captions and Tag stay in place.
        If SOLTEREL.Startup_Shutdown.pass4 = 1 Then
            Text = "Drop Off Person for " & SOLTEREL.Startup_Shutdown.PassA
            btn_Pickup_Properties.Text = "Drop Off" & SOLTEREL.Startup_Shutdown.Carriage_R & "Properties"
            btn_Add_Pickup.Text = "Drop Off"
            Btn_Close.Text = "No Drop" & SOLTEREL.Startup_Shutdown.Carriage_R & "Off"
            Me.Tag = 403
        Else
            Text = "Pickup Person for " & SOLTEREL.Startup_Shutdown.PassA
        End If
        ' pass4 is cleared once read, so after Load it holds 0 until a closing button sets it.
        SOLTEREL.Startup_Shutdown.pass4 = 0

        Call Help_Setup.LoadHelp(Me)
        Child_Name = SOLTEREL.Startup_Shutdown.PassA
        Common_Scaling.Change_To_Arial_10_Font(Pickup)

        ' Student_id and Student_mode decide which queries load_Records runs, so they must be read
        ' here, before Shown fires.
        Student_id = SOLTEREL.Startup_Shutdown.pass1
        Dim Person_id As Integer
        Student_person_id = Person_id
        Student_mode = SOLTEREL.Startup_Shutdown.pass3
    End Sub

    Private Sub Sign_In_Out_View_Pickup_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If loaded = True Then Exit Sub
        loaded = True
        Call load_Records()
    End Sub

    Sub load_Records()
        Try
            Dim total_rows As Integer = -1
            Dim loop1 As Integer
            Dim surname As String = ""
            Dim firstname As String
            Dim Adult_Id As Integer
            Dim Person_id As Integer
            Dim Pickup_Mode As Integer
            Dim online_offline As String
            Dim b As Integer

            ' Clearing first lets load_Records be rerun after a properties dialog without
            ' duplicating rows.
            Pickup.Rows.Clear()
            Pickup.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Pickup.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            Pickup.Columns(1).Width = 200
            ' Preview_image serves as a scratch control: each portrait is loaded into it and its
            ' Image is copied into the grid row.
            Preview_image.Height = 150
            Preview_image.Width = 199
            ' Staging table used only for sorting. Mode 1 marks adults with a person record, and
            ' mode 2 marks adults held only in the offline parent table.
            Dim Report_Table As New DataTable
            Report_Table.Columns.Add("Surname", GetType(String))
            Report_Table.Columns.Add("Name", GetType(String))
            Report_Table.Columns.Add("Adult_Id", GetType(String))
            Report_Table.Columns.Add("Person_Id", GetType(String))
            Report_Table.Columns.Add("Mode", GetType(Integer))

            Dim ListSort As ListBox
            ' Student mode 1 reads the two Student_Online queries, and any other value reads the
            ' two Student_Offline ones. Each pair yields person-backed adults first, then
            ' offline-only adults.
            If Student_mode = 1 Then
                DB_Family_View_Single5.OpenSV5("SELECT * FROM [Qry_Sign_Pickup_Student_Online_Parent_Online] Where [Student_id]=" & Student_id & ";")
                If SOLTEREL.Startup_Shutdown.MaxRowSV5 > -1 Then
                    For loop1 = 0 To SOLTEREL.Startup_Shutdown.MaxRowSV5
                        surname = DB_Family_View_Single5.ViewSV5("Surname", loop1)
                        ' The trailing space on the surname makes the later surname & firstname
                        ' read as two words, e.g. "Smith " & "Ann" gives "Smith Ann".
                        Report_Table.Rows.Add(New Object() {surname & " ", DB_Family_View_Single5.ViewSV5("Name", loop1), DB_Family_View_Single5.ViewSV5("adult_id", loop1), DB_Family_View_Single5.ViewSV5("person_id", loop1), 1})
                    Next
                End If
                DB_Family_View_Single5.OpenSV5("SELECT * FROM [Qry_Sign_Pickup_Student_Online_Parent_Offline] Where [Student_id]=" & Student_id & ";")
                If SOLTEREL.Startup_Shutdown.MaxRowSV5 > -1 Then
                    For loop1 = 0 To SOLTEREL.Startup_Shutdown.MaxRowSV5
                        surname = DB_Family_View_Single5.ViewSV5("Surname", loop1)
                        ' Offline-only adults have no person id, so 0 is stored. Their given name
                        ' is tagged " (v)" so they can be told apart in the list.
                        Report_Table.Rows.Add(New Object() {surname & " ", DB_Family_View_Single5.ViewSV5("Given", loop1) & " (v)", DB_Family_View_Single5.ViewSV5("adult_id", loop1), 0, 2})
                    Next
                End If
            Else
                DB_Family_View_Single5.OpenSV5("SELECT * FROM [Qry_Sign_Pickup_Student_Offline_Parent_Online] Where [Student_id]=" & Student_id & ";")
                If SOLTEREL.Startup_Shutdown.MaxRowSV5 > -1 Then
                    For loop1 = 0 To SOLTEREL.Startup_Shutdown.MaxRowSV5
                        surname = DB_Family_View_Single5.ViewSV5("Surname", loop1)
                        Report_Table.Rows.Add(New Object() {surname & " ", DB_Family_View_Single5.ViewSV5("Name", loop1), DB_Family_View_Single5.ViewSV5("adult_id", loop1), DB_Family_View_Single5.ViewSV5("person_id", loop1), 1})
                    Next
                End If
                DB_Family_View_Single5.OpenSV5("SELECT * FROM [Qry_Sign_Pickup_Student_Offline_Parent_Offline] Where [Student_id]=" & Student_id & ";")
                If SOLTEREL.Startup_Shutdown.MaxRowSV5 > -1 Then
                    For loop1 = 0 To SOLTEREL.Startup_Shutdown.MaxRowSV5
                        surname = DB_Family_View_Single5.ViewSV5("Surname", loop1)
                        Report_Table.Rows.Add(New Object() {surname & " ", DB_Family_View_Single5.ViewSV5("Given", loop1) & " (v)", DB_Family_View_Single5.ViewSV5("adult_id", loop1), 0, 2})
                    Next
                End If
            End If
            ' Sorts by surname, then name. This order also decides which duplicate adult is kept
            ' below.
            Report_Table.DefaultView.Sort = "Surname ASC,Name ASC"

            ListSort = New ListBox

            ' Walks the sorted view. ListSort holds every adult id already added, so each adult
            ' appears once. If both queries return adult 7, the row that sorts first wins.
            For Each dr As DataRowView In Report_Table.DefaultView
                For b = 0 To ListSort.Items.Count - 1
                    ' Skips this row by jumping to the label just before Next.
                    If CommonClass.ListItemD(ListSort, b) = dr(2) Then GoTo 150

                Next

                ' Records this adult id as seen before the row is added.
                CommonClass.ListBuild(ListSort, "", dr(2))
                surname = dr(0)
                firstname = dr(1)
                Adult_Id = dr(2)
                Person_id = dr(3)
                Pickup_Mode = dr(4)
                ' The portrait file name depends on mode: person-backed adults use
                ' "<person_id>.jpg" and offline adults use "SnP_<adult_id>.jpg", both under
                ' Portrait_Path.
                If Pickup_Mode = 1 Then
                    online_offline = Startup_Shutdown.Portrait_Path & dr(3) & ".jpg"
                Else
                    online_offline = Startup_Shutdown.Portrait_Path & "SnP_" & dr(2) & ".jpg"
                End If
                ' b is reused here as a flag: 0 when a portrait file was loaded, -1 when the blank
                ' resource image is shown instead.
                If System.IO.File.Exists(online_offline) Then
                    Asset_Common.load_Asset_Image(Preview_image, online_offline)
                    b = 0
                Else
                    Preview_image.Image = My.Resources.Assets_Blank_Image
                    b = -1
                End If

                ' Column order matters to the button handlers: cell 2 is the adult id, 3 the
                ' person id and 4 the mode. Cells 5 and 6 keep the surname and first name
                ' separately.
                Pickup.Rows.Add(New Object() {surname & firstname, Preview_image.Image, Adult_Id, Person_id, Pickup_Mode, surname, firstname})
                ' total_rows starts at -1, so after each Add it equals the index of the row just
                ' added.
                total_rows += 1
                ' Only rows with a real portrait are heightened to the 150-pixel preview height.
                ' Blank-image rows keep their auto-sized height.
                If b = 0 Then Pickup.Rows(total_rows).Height = Preview_image.Height
150:
            Next

            ' The properties button is usable only when at least one adult is listed.
            If Pickup.Rows.Count > 0 Then
                btn_Pickup_Properties.Enabled = True
            Else
                btn_Pickup_Properties.Enabled = False
            End If
        Catch ex As Exception
            Dim Extra As String = ""
            ' Any failure while loading is reported through Error_Control with the label "View
            ' Pickup". The grid keeps whatever rows were added before the failure.
            Call Error_Control.err("View Pickup", ex, Extra, 0)
        End Try
    End Sub

    Private Sub Pickup_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Pickup.CellContentClick

    End Sub

    Private Sub Pickup_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Pickup.CellDoubleClick
        ' Double-clicking a row acts as choosing that adult.
        btn_Add_Pickup.PerformClick()
    End Sub

    Private Sub btn_Pickup_Properties_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Pickup_Properties.Click
        If Pickup.CurrentRow.Index = -1 Then
            MsgBox("Please Select a Pickup person first before entering their properties", 64, Startup_Shutdown.Pc)
            Exit Sub
        End If

        Dim total_rows As Integer = -1
        Dim loop_No As Integer
        ' The adult id, person id and mode come from the selected row's cells 2 to 4, which
        ' load_Records filled.
        Dim Adult_Id As Integer = Pickup.Rows(Pickup.CurrentRow.Index).Cells(2).Value
        Dim Person_id As Integer = Pickup.Rows(Pickup.CurrentRow.Index).Cells(3).Value
        Dim Mode As Integer = Pickup.Rows(Pickup.CurrentRow.Index).Cells(4).Value
        Dim Surname_id As Integer
        Dim given As String
        Dim surname As String


        If Mode = 1 Then
            ' loop_No is never assigned, so every ViewSV call in this handler reads the first
            ' returned row (index 0).
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Find_Online_Pickup_Surname_Id] Where [Adult_Id]=" & Adult_Id & ";")
            If SOLTEREL.Startup_Shutdown.MaxRowSV > -1 Then
                Person_id = DB_Family_View_Single.ViewSV("Person_id", loop_No)
                Surname_id = DB_Family_View_Single.ViewSV("Surname_Id", loop_No)
                given = DB_Family_View_Single.ViewSV("Name", loop_No)
                surname = DB_Family_View_Single.ViewSV("Surname", loop_No)
            Else
                MsgBox("This record no longer exists", 64, Startup_Shutdown.Pc)
                Exit Sub
            End If

            ' The online properties dialog receives the person id, surname id and adult id in
            ' pass1 to pass3, and the display name in PassA.
            SOLTEREL.Startup_Shutdown.pass1 = Person_id
            SOLTEREL.Startup_Shutdown.pass2 = Surname_id
            SOLTEREL.Startup_Shutdown.pass3 = Adult_Id
            SOLTEREL.Startup_Shutdown.PassA = given & " " & surname
            ' pass20 is cleared before the dialog so that, when it returns, a true value can only
            ' come from that dialog.
            SOLTEREL.Startup_Shutdown.pass20 = 0
            ' Change monitoring is activated only while the modal dialog is open.
            Call Change_Monitor.CRN_Activate_Change(0)
            Property_Pickup_Online.ShowDialog()
            Call Change_Monitor.CRN_Deactivate_Change(0)
            ' The grid is reloaded when the dialog reports a change through pass20 or any of the
            ' listed CRM flags. Otherwise the current rows stay.
            If SOLTEREL.Startup_Shutdown.pass20 = True Or SOLTEREL.Startup_Shutdown.CRM_Pickup_Properties_Change = True Or SOLTEREL.Startup_Shutdown.CRM_Pickup_Delete_Change = True Then
                load_Records()
            End If
        Else
            ' Offline adults are looked up directly in Tbl_Sign_Parent_Offline by adult id.
            DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Adult_Id]=" & Adult_Id & ";")
            If SOLTEREL.Startup_Shutdown.MaxRowSV > -1 Then
                given = DB_Family_View_Single.ViewSV("Given", loop_No)
                surname = DB_Family_View_Single.ViewSV("Surname", loop_No)
            Else
                MsgBox("This record no longer exists", 64, Startup_Shutdown.Pc)
                Exit Sub
            End If

            SOLTEREL.Startup_Shutdown.PassA = given & " " & surname
            ' For offline adults pass1 carries the adult id rather than a person id, and pass2,
            ' pass3 and pass15 are zeroed.
            SOLTEREL.Startup_Shutdown.pass1 = Adult_Id
            SOLTEREL.Startup_Shutdown.pass2 = 0
            SOLTEREL.Startup_Shutdown.pass3 = 0
            SOLTEREL.Startup_Shutdown.pass15 = 0
            SOLTEREL.Startup_Shutdown.pass20 = 0
            Call Change_Monitor.CRN_Activate_Change(0)
            Property_Pickup_Offline.ShowDialog()
            Call Change_Monitor.CRN_Deactivate_Change(0)
            ' Also reloads on an offline name change, which can alter the sort order and the
            ' displayed text.
            If SOLTEREL.Startup_Shutdown.pass20 = True Or SOLTEREL.Startup_Shutdown.CRM_Pickup_Offline_Name_Change = True Or SOLTEREL.Startup_Shutdown.CRM_Pickup_Properties_Change = True Or SOLTEREL.Startup_Shutdown.CRM_Pickup_Delete_Change = True Then
                load_Records()
            End If
        End If
    End Sub

    Private Sub btn_Add_Pickup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Add_Pickup.Click
        ' Unlike the properties handler, this one also checks for no current row at all.
        If Pickup.CurrentRow Is Nothing OrElse Pickup.CurrentRow.Index = -1 Then
            MsgBox("Please Select a Pickup person first before entering their properties", 64, Startup_Shutdown.Pc)
            Exit Sub
        End If
        Dim total_rows As Integer = -1
        Dim loop_No As Integer
        Dim Adult_Id As Integer = Pickup.Rows(Pickup.CurrentRow.Index).Cells(2).Value
        Dim Person_id As Integer = Pickup.Rows(Pickup.CurrentRow.Index).Cells(3).Value
        Dim Mode As Integer = Pickup.Rows(Pickup.CurrentRow.Index).Cells(4).Value
        Dim Surname_id As Integer
        ' The selected adult is looked up again so the names passed back come from the database
        ' rather than from the grid text. A deleted record stops the choice with a message.
        If Mode = 1 Then
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Find_Online_Pickup_Surname_Id] Where [Adult_Id]=" & Adult_Id & ";")
            If SOLTEREL.Startup_Shutdown.MaxRowSV > -1 Then
                Person_id = DB_Family_View_Single.ViewSV("Person_id", loop_No)
                Surname_id = DB_Family_View_Single.ViewSV("Surname_Id", loop_No)
                ' The given name goes to PassA and the surname to PassB, overwriting the child's
                ' name that Load read from PassA.
                Startup_Shutdown.PassA = DB_Family_View_Single.ViewSV("Name", loop_No)
                Startup_Shutdown.PassB = DB_Family_View_Single.ViewSV("Surname", loop_No)
            Else
                MsgBox("This record no longer exists", 64, Startup_Shutdown.Pc)
                Exit Sub
            End If
        Else
            DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Adult_Id]=" & Adult_Id & ";")
            If SOLTEREL.Startup_Shutdown.MaxRowSV > -1 Then
                ' Offline adults supply their given name from the Given column, not Name.
                Startup_Shutdown.PassA = DB_Family_View_Single.ViewSV("Given", loop_No)
                Startup_Shutdown.PassB = DB_Family_View_Single.ViewSV("Surname", loop_No)
            Else
                MsgBox("This record no longer exists", 64, Startup_Shutdown.Pc)
                Exit Sub
            End If
        End If
        ' Closing here leaves pass4 at the 0 set in Load, since this handler does not change it.
        Me.Close()
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        Call Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Leaves 5 in pass4, a result distinct from the Close button's -1 and the 0 left by
        ' choosing an adult.
        SOLTEREL.Startup_Shutdown.pass4 = 5
        Me.Close()
    End Sub
End Class
