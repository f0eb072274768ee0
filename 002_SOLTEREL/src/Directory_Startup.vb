''' <summary>
''' Startup dialog that collects the choices for a custom directory and hands them back through
''' shared pass variables when it closes. Load resets pass3 and pass4, Shown fills the font, size,
''' colour and file lists, and the checkbox handlers keep the Create/Load button enabled only while
''' something is chosen. The buttons only close the form, so all validation and result writing
''' happens in FormClosing, which can cancel the close. A caller reads pass4 = -1 as a load request,
''' with pass2 telling which list PassB came from; otherwise pass1, pass2, PassA and PassC hold the
''' create settings, unless pass3 = -1 marks a cancel.
''' </summary>
Public Class Directory_Startup

    Private Sub Directory_Startup_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Every close, including the window close box, passes through here, so this is the single
    ''' place where the dialog's result is checked and written.
    ''' </summary>
    Private Sub Directory_Startup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        ' In this form pass3 stays 0 from Load unless Cancel set it to -1, so this branch handles
        ' a Load request.
        If pass3 = 0 AndAlso Load_existing.Checked = True Then
            ' Setting e.Cancel keeps the dialog open so the user can retry instead of returning
            ' with no result.
            If network_available() = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            ' GotFocus on either list clears the other, so normally at most one of these holds a
            ' selection.
            If load_list.SelectedIndex = -1 And Available_Templates.SelectedIndex = -1 Then
                MsgBox("Please select which 'Custom Directory' you wish to load", MsgBoxStyle.Information, Pc)
                e.Cancel = True
                Exit Sub
            End If

            ' pass4 = -1 marks the result as a load, while Load reset it to 0, so a create close
            ' leaves it 0. For example, choosing "X" in load_list gives pass4 = -1, pass2 = 1 and
            ' PassB = "X".
            pass4 = -1
            ' load_list wins if both lists somehow hold a selection; pass2 = 2 below means PassB
            ' names a template instead.
            If load_list.SelectedIndex > -1 Then
                pass2 = 1
                PassB = load_list.SelectedItem.ToString
                Exit Sub
            End If
            pass2 = 2
            PassB = Available_Templates.SelectedItem.ToString
            Exit Sub
        End If

        ' A cancel close leaves the create settings as they are.
        If pass3 = -1 Then Exit Sub

        ' Booklet opens a further modal dialog while this one is closing. These checks run in
        ' order, so a later checked option overwrites the pass1 set by an earlier one.
        If Booklet_print.Checked Then
            Directory_Startup_Booklet.ShowDialog()
            pass1 = 1
        End If

        If A4P.Checked Then
            pass1 = 1
        End If
        If A4L.Checked Then
            pass1 = 2
        End If

        ' Font and colour are handed back as names rather than combo indexes.
        PassA = Common_Font_Colour.Get_Font_Name(Font_Display)
        PassC = Common_Font_Colour.Get_Color_Name(Alpha_Colour)

        ' On the create path pass2 is reused for the chosen alphabet font size entry, so its
        ' meaning depends on pass4.
        pass2 = ComboItemD(alpha_font, alpha_font.SelectedIndex)

    End Sub

    Private Sub Directory_Startup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the designer builds the controls and Scale_Mode_Rescale_Set
    ''' after, so this order around InitializeComponent must be kept.
    ''' </summary>
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Directory_Startup_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Call LoadHelp(Me)
        Common_Font_Colour.Setup_Colour_Combo(Alpha_Colour, "Black", 0)
        ' Resetting the shared flags on each load stops values from an earlier use of the dialog
        ' leaking into this one.
        pass3 = 0
        pass4 = 0
    End Sub

    Private Sub btn_Create_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Create.Click
        Me.Close()
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ' Set before Close so FormClosing sees the cancel and skips both validation and result
        ' writing.
        pass3 = -1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Switches between load mode and create mode by enabling one set of controls and disabling the
    ''' other, then rechecks whether the button may be used.
    ''' </summary>
    Private Sub Load_existing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Load_existing.CheckedChanged
        If Load_existing.Checked = True Then
            btn_Create.Text = "Load"
            Create_panel.Enabled = False
            load_list.Enabled = True
            Label7.Enabled = True
            Label8.Enabled = True
            Available_Templates.Enabled = True
        Else
            btn_Create.Text = "Create"
            Create_panel.Enabled = True
            load_list.Enabled = False
            Label7.Enabled = False
            Label8.Enabled = False
            Available_Templates.Enabled = False
        End If
        Test_if_create_button_active()
    End Sub

    ''' <summary>
    ''' A double-click acts like the button, so the selection still goes through the FormClosing
    ''' checks.
    ''' </summary>
    Private Sub load_list_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles load_list.DoubleClick
        btn_Create.PerformClick()
    End Sub

    Private Sub load_list_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles load_list.GotFocus
        Available_Templates.SelectedIndex = -1
    End Sub

    Private Sub load_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles load_list.SelectedIndexChanged

    End Sub

    Private Sub Surname_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Surname.CheckedChanged
        Test_if_create_button_active()
    End Sub

    ''' <summary>
    ''' create starts at 0 and any checked section, or load mode, sets it to -1; only then is the
    ''' button enabled, so a create needs at least one section.
    ''' </summary>
    Sub Test_if_create_button_active()
        Dim create As Integer
        If Surname.Checked = True Then create = -1
        If Adults_combined.Checked = True Then create = -1
        If Primary.Checked = True Then create = -1
        If Secondary.Checked = True Then create = -1
        If Children.Checked = True Then create = -1

        If Address.Checked = True Then create = -1
        If Family_details.Checked = True Then create = -1
        If Personal_Details.Checked = True Then create = -1
        If Portrait.Checked = True Then create = -1

        If Load_existing.Checked = True Then create = -1

        If create = -1 Then
            btn_Create.Enabled = True
        Else
            btn_Create.Enabled = False
        End If
    End Sub

    Private Sub Adults_combined_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Adults_combined.CheckedChanged
        Test_if_create_button_active()
    End Sub

    Private Sub Primary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Primary.CheckedChanged
        Test_if_create_button_active()
    End Sub

    Private Sub Secondary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Secondary.CheckedChanged
        Test_if_create_button_active()
    End Sub

    Private Sub Children_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Children.CheckedChanged
        Test_if_create_button_active()
    End Sub

    Private Sub Address_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Address.CheckedChanged
        Test_if_create_button_active()
    End Sub

    Private Sub Family_details_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Family_details.CheckedChanged
        Test_if_create_button_active()
    End Sub

    Private Sub Personal_Details_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Personal_Details.CheckedChanged
        Test_if_create_button_active()
    End Sub

    Private Sub Portrait_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Portrait.CheckedChanged
        Test_if_create_button_active()
    End Sub

    ''' <summary>
    ''' The alphabet font, size and colour controls only apply while alphabetical headings are
    ''' requested.
    ''' </summary>
    Private Sub Add_Alphabetical_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Add_Alphabetical.CheckedChanged
        If Add_Alphabetical.Checked = True Then
            alpha_panel.Enabled = True
        Else
            alpha_panel.Enabled = False
        End If
    End Sub

    Private Sub Directory_Startup_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim font_name As String
        Try
            ' Painting the form and pumping messages first lets it appear before the slower
            ' filling of the font and file lists.
            Me.Refresh()
            Application.DoEvents()


            font_name = "Arial"
            Common_Font_Colour.Setup_Fonts_Combo(Font_Display, font_name)

            ' Index 6 is the default size, so the size combo must end up with at least seven
            ' entries.
            Common_Font_Colour.Set_Font_Size_combo(alpha_font, -1)
            alpha_font.SelectedIndex = 6

            ' Both lists show *.CsD files; with none in either folder the load option is disabled,
            ' leaving create as the only path.
            Load_File_Names(load_list, Custom_Report_Path, "*.CsD")
            Load_File_Names(Available_Templates, Custom_Report_Template, "*.CsD")
            If load_list.Items.Count = 0 And Available_Templates.Items.Count = 0 Then
                Load_existing.Enabled = False
            End If

            CursorFree()
        Catch ex As Exception
            Dim others As String = ""
            ' A failure is reported through err and the form stays open with whatever lists were
            ' filled so far.
            err("Custom Directory Startup", ex, others, 0)
        End Try
    End Sub

    Private Sub Font_Display_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles Font_Display.DrawItem
        Common_Font_Colour.Draw_Font_Combo(Font_Display, sender, e)
    End Sub

    Private Sub Font_Display_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Font_Display.SelectedIndexChanged

    End Sub
    Private Sub Alpha_Colour_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles Alpha_Colour.DrawItem
        Common_Font_Colour.Draw_Colour_Combo(sender, e)
    End Sub


    Private Sub Alpha_Colour_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Alpha_Colour.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' Same as for load_list: a double-click closes through the normal validation.
    ''' </summary>
    Private Sub Available_Templates_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Available_Templates.DoubleClick
        btn_Create.PerformClick()
    End Sub

    ''' <summary>
    ''' Clearing the other list keeps only one load source selected.
    ''' </summary>
    Private Sub Available_Templates_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Available_Templates.GotFocus
        load_list.SelectedIndex = -1
    End Sub

    Private Sub Available_Templates_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Available_Templates.SelectedIndexChanged

    End Sub

    Private Sub A5P_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btn_Help_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub
End Class
