''' <summary>
''' Collects the filters and label settings for a pre-flight asset label run and hands them back
''' through shared variables when the dialog closes. Load fills the category, status and location
''' checked lists and the label combo from queries. Process turns the ticked ids and any enabled
''' date ranges into one filter expression in PassA, stores the chosen label id in label_Tag_id and
''' a zero-based start position in pass2, then sets pass1 to False. Cancel sets pass1 to -1 instead.
''' The loaded flag, set in Shown, stops a repeat Load from rebuilding the lists, so ticks made
''' earlier survive.
''' </summary>
Public Class Asset_PreFlight_Labels_Report


#Region " Local variables "

    ''' <summary>
    ''' Holds True (stored as -1) from the first Shown onward; Load tests it to skip rebuilding the
    ''' lists.
    ''' </summary>
    Dim loaded As Integer
    Dim unloading As Integer

#End Region

#Region " Form Close Code "

    Private Sub Load_Borrow_Return_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        unloading = True
    End Sub

#End Region

#Region " Keydown code "

    ''' <summary>
    ''' Every key pressed on the form goes to Help_Setup.LoadHelpKey along with the form's Tag.
    ''' </summary>
    Private Sub Load_Borrow_Return_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

#End Region

#Region " Form Load Code "

    Public Sub New()

        ' The two scale helpers bracket InitializeComponent, so one runs before the controls are
        ' built and the other after they exist.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Load_Borrow_Return_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Proc_name As String

        Try

            ' Returning here keeps the lists, their ticks and the chosen label exactly as the user
            ' left them.
            If loaded = True Then
                Exit Sub
            End If

            Call Change_To_Arial_10_Font(Category)
            Call Change_To_Arial_10_Font(Status)
            Call Change_To_Arial_10_Font(Asset_location)

            Call LoadHelp(Me)

            ' Clearing first means each list holds only the rows from this load.
            Category.Items.Clear()
            Status.Items.Clear()
            Asset_location.Items.Clear()

            Dim counter As Integer

            Call OpenSV("Qry_Asset_Category_List")

            ' Rows run from 0 to MaxRowSV inclusive; each row's display text is stored with its
            ' id, and Process later reads that id back through ListItemD.
            For counter = 0 To MaxRowSV

                ListBuild(Category, ViewSV("Category", counter), ViewSV("Category_id", counter))

            Next

            Call OpenSV("Qry_Asset_Status_List")

            For counter = 0 To MaxRowSV

                ListBuild(Status, ViewSV("Status", counter), ViewSV("Status_id", counter))

            Next

            Call OpenSV("Qry_Asset_Location_List")

            For counter = 0 To MaxRowSV

                ListBuild(Asset_location, ViewSV("Location", counter), ViewSV("Location_id", counter))

            Next

            ' Label choices come from the GSV query set rather than the SV set used for the three
            ' filter lists.
            Call OpenGSV("Qry_Load_label")

            For counter = 0 To MaxrowsGSV

                Call ComboBuild(label_to_run, ViewGSV("Label_name", counter), ViewGSV("ID", counter))

            Next

            ' With no labels there is no id for Process to send back, so the Process button is
            ' disabled rather than left to fail.
            If label_to_run.Items.Count > 0 Then

                label_to_run.SelectedIndex = 0

            Else

                MsgBox("Labels are yet to be setup in the global setup area of Pastoral Care", MsgBoxStyle.Information, Pc)
                btn_Process.Enabled = False

            End If

        Catch ex As Exception

            Proc_name = ""
            Call err(Proc_name & "load Preflight label choice report ", ex, Proc_name, 0)

        End Try

    End Sub

#End Region

#Region " Form Closing Code "

    Private Sub btn_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click

        ' -1 is the numeric form of True, which lets the caller tell a cancel from a Process run,
        ' where pass1 is set to False.
        pass1 = -1

        Me.Close()

    End Sub

#End Region

#Region " Form Shown Code "

    Private Sub Load_Borrow_Return_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        loaded = True

        ' Runs on every showing, so pass17 and Asset_Pre_Tag_Active always start at 0.
        pass17 = 0
        Asset_Pre_Tag_Active = 0

    End Sub

#End Region

#Region " Help code "

    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_help.Click

        Call LoadHelpButton(Me.Tag)

    End Sub

#End Region

#Region " Common code"

    ''' <summary>
    ''' The date panel is usable only while its box is ticked; Process also checks the box, so dates
    ''' left in a disabled panel are ignored.
    ''' </summary>
    Private Sub Filter_added_date_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_added_date.CheckedChanged

        If Filter_added_date.Checked = True Then

            added_panel.Enabled = True

        Else

            added_panel.Enabled = False

        End If


    End Sub

    Private Sub Filter_Acquisition_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Acquisition.CheckedChanged

        If Filter_Acquisition.Checked = True Then

            Acquisition_Panel.Enabled = True

        Else

            Acquisition_Panel.Enabled = False

        End If

    End Sub

    Private Sub Filter_Warranty_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Warranty.CheckedChanged

        If Filter_Warranty.Checked = True Then

            Warranty_Panel.Enabled = True

        Else

            Warranty_Panel.Enabled = False

        End If

    End Sub

    Private Sub Filter_Compliance_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Compliance.CheckedChanged

        If Filter_Compliance.Checked = True Then

            Compliance_Panel.Enabled = True

        Else

            Compliance_Panel.Enabled = False

        End If

    End Sub

    Private Sub Btn_Reset_Click(sender As Object, e As EventArgs) Handles Btn_Reset.Click

        Dim answer As Integer
        Dim counter As Integer

        ' Answering No leaves every tick and date filter untouched.
        answer = MsgBox("Please confirm that you wish to reset all filters", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
        If answer = vbNo Then
            Exit Sub
        End If

        counter = 0
        Do While counter <= Status.Items.Count - 1
            Status.SetItemChecked(counter, False)
            counter = counter + 1
        Loop
        Status.SelectedIndex = -1

        counter = 0
        Do While counter <= Category.Items.Count - 1
            Category.SetItemChecked(counter, False)
            counter = counter + 1
        Loop
        Category.SelectedIndex = -1

        counter = 0
        Do While counter <= Asset_location.Items.Count - 1
            Asset_location.SetItemChecked(counter, False)
            counter = counter + 1
        Loop
        Asset_location.SelectedIndex = -1


        ' Unticking raises each CheckedChanged handler, which disables the matching panel; the
        ' dates themselves keep their values.
        Filter_added_date.Checked = False
        Filter_Acquisition.Checked = False
        Filter_Warranty.Checked = False
        Filter_Compliance.Checked = False

    End Sub


    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click

        Dim SCat As String
        Dim SSta As String
        Dim SLoc As String

        Dim result As String
        Dim Pass As String

        Dim counter As Integer
        Dim First_Pass As Integer

        Dim Proc_Name As String

        Try

            ' Builds one bracketed OR group from the ticked categories, e.g. ids 3 and 7 give
            ' "([category_id]=3 OR [Category_id]=7)"; with nothing ticked Pass stays empty.
            counter = 0
            Pass = ""

            Do While counter <= Category.Items.Count - 1

                If Category.GetItemChecked(counter) = True Then

                    If Len(Pass) = 0 Then
                        Pass = Pass + "([category_id]=" & ListItemD(Category, counter)
                        First_Pass = True
                    Else
                        Pass = Pass + " OR [Category_id]=" & ListItemD(Category, counter)
                    End If

                End If

                counter = counter + 1

            Loop

            ' First_Pass is shared by all three groups, so it is reset here and a later group
            ' closes a bracket only if it opened one.
            If First_Pass = True Then

                Pass = Pass + ")"
                First_Pass = False

            End If

            SCat = Pass


            counter = 0
            Pass = ""


            ' Same pattern for statuses, e.g. one ticked status with id 2 gives "([status_id]=2)".
            Do While counter <= Status.Items.Count - 1

                If Status.GetItemChecked(counter) = True Then

                    If Len(Pass) = 0 Then
                        Pass = Pass + "([status_id]=" & ListItemD(Status, counter)
                        First_Pass = True
                    Else
                        Pass = Pass + " OR [status_id]=" & ListItemD(Status, counter)
                    End If

                End If

                counter = counter + 1

            Loop

            If First_Pass = True Then
                Pass = Pass + ")"
                First_Pass = False
            End If

            SSta = Pass


            counter = 0
            Pass = ""

            ' Same pattern for locations.
            Do While counter <= Asset_location.Items.Count - 1

                If Asset_location.GetItemChecked(counter) = True Then

                    If Len(Pass) = 0 Then
                        Pass = Pass + "([location_id]=" & ListItemD(Asset_location, counter)
                        First_Pass = True
                    Else
                        Pass = Pass + " OR [location_id]=" & ListItemD(Asset_location, counter)
                    End If

                End If

                counter = counter + 1

            Loop

            If First_Pass = True Then
                Pass = Pass + ")"
                First_Pass = False
            End If

            SLoc = Pass

            ' Non-empty groups are joined with AND, so the category and location groups above with
            ' no status ticked give "([category_id]=3 OR [Category_id]=7) AND ([location_id]=2)".
            ' If nothing is ticked, PassA stays empty.
            PassA = ""

            If Len(SCat) > 0 Then

                If Len(PassA) > 0 Then

                    PassA = PassA + " AND " + SCat

                Else

                    PassA = SCat

                End If

            End If

            If Len(SSta) > 0 Then

                If Len(PassA) > 0 Then

                    PassA = PassA + " AND " + SSta

                Else

                    PassA = SSta

                End If

            End If

            If Len(SLoc) > 0 Then

                If Len(PassA) > 0 Then

                    PassA = PassA + " AND " + SLoc

                Else

                    PassA = SLoc

                End If

            End If

            Dim dt_Pick1 As String
            Dim dt_Pick2 As String

            ' Each enabled range adds an inclusive clause with # around both dates, and is joined
            ' to the earlier parts with AND in the same way as the id groups.
            If Filter_added_date.Checked = True Then

                dt_Pick1 = Added_from.Value
                dt_Pick2 = Added_To.Value

                ' Both picker values pass through Fix_actual_Dates before they go into the clause.
                Call Fix_actual_Dates(dt_Pick1, dt_Pick2)

                result = "([Added] >=#" & dt_Pick1 & "# AND [Added] <= #" & dt_Pick2 & "#) "

                If Len(PassA) > 0 Then

                    PassA = PassA + " AND " + result

                Else

                    PassA = result

                End If

            End If


            If Filter_Acquisition.Checked = True Then

                dt_Pick1 = Acquisition_from.Value
                dt_Pick2 = Acquisition_to.Value

                Call Fix_actual_Dates(dt_Pick1, dt_Pick2)

                result = "([Acquisition] >=#" & dt_Pick1 & "# AND [Acquisition] <= #" & dt_Pick2 & "#) "

                If Len(PassA) > 0 Then

                    PassA = PassA + " AND " + result

                Else

                    PassA = result

                End If

            End If

            If Filter_Warranty.Checked = True Then

                dt_Pick1 = Warranty_From.Value
                dt_Pick2 = Warranty_To.Value

                Call Fix_actual_Dates(dt_Pick1, dt_Pick2)

                result = "([Warranty] >=#" & dt_Pick1 & "# AND [Warranty] <= #" & dt_Pick2 & "#) "

                If Len(PassA) > 0 Then

                    PassA = PassA + " AND " + result

                Else

                    PassA = result

                End If

            End If

            If Filter_Compliance.Checked = True Then

                dt_Pick1 = Compliance_From.Value
                dt_Pick2 = Compliance_To.Value

                Call Fix_actual_Dates(dt_Pick1, dt_Pick2)

                result = "([Compliance] >=#" & dt_Pick1 & "# AND [Compliance] <= #" & dt_Pick2 & "#) "

                If Len(PassA) > 0 Then

                    PassA = PassA + " AND " + result

                Else

                    PassA = result

                End If

            End If


            ' The label id is the one stored with the selected combo item when Load built the
            ' combo.
            label_Tag_id = ComboItemD(label_to_run, label_to_run.SelectedIndex)
            ' Blank, zero or negative entries become 1, and pass2 is one less, e.g. typing 5 gives
            ' pass2 = 4 and a blank box gives pass2 = 0.
            If Val(Label_position.Text) < 1 Then
                Label_position.Text = "1"
            End If
            pass2 = Val(Label_position.Text) - 1

            ' False tells the caller to run with the values set above.
            pass1 = False
            ' Closing a modal dialog keeps the instance, and its ticks stay in place.
            Me.Close()

        Catch ex As Exception

            ' Failures are reported through err with a description of the step that failed.
            Proc_Name = ""
            Call err(Proc_Name & "run Preflight label choice process ", ex, Proc_Name, 0)

        End Try

    End Sub

    Private Sub Label_position_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Label_position.KeyPress

        ' Numbers_Only filters each key press so the position box takes digits.
        Call Numbers_Only(e, 0)

    End Sub
#End Region

End Class
