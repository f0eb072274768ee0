''' <summary>
''' Lets the user pick an individual or family date, depending on pass1, and set graph options
''' before an analysis runs. On load it fills the Group list from a stored query and preselects the
''' first entry. OK checks that a date is selected and that the graph settings pass
''' Find_Graph_Values, then copies the date, description and id into shared variables and closes.
''' Cancel sets pass2 to -1 so the calling code stops. The graph controls enable or disable one
''' another as the type and theme change.
''' </summary>
Public Class Pre_Flight_Analysis_Date
    Private Sub Btn_ok_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_ok.Click
        '------------------------
        'determine what has been selected
        '------------------------
        If Group.SelectedIndex = -1 Then
            MsgBox("Please choose a group to do the analysis on first", MsgBoxStyle.Information, Pc)
            ' Leaves the form open so the user can still choose a date.
            Exit Sub
        End If
        '----------------------
        'check the graph items are all ok
        '----------------------
        If Find_Graph_Values(Enable_Graph, Graph_Ignore_Zero, Graph_Type, Graph_Colour, Graph_Colour_Theme, Graph_Backdrop_Colour, Chart_Backwall_Colour) = -1 Then
            '---------------------
            'message error - dont exit
            '---------------------
            Exit Sub
        End If
        '----------------------
        'ok
        '----------------------
        PassB = CStr(Todays_Date.Value)
        ' Read only after the selection check above, so there is a selected item to read.
        PassC = ListDesc(Group, -1)
        pass3 = CInt(ListItemD(Group, -1))
        ' Closing raises FormClosing, which disposes the form, so every value is copied out before
        ' this call.
        Me.Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        '-----------------------
        'inform other forms not to carry on
        '-----------------------
        pass2 = -1
        ' PassB, PassC and pass3 are left as they were; callers rely on pass2 alone.
        Me.Close()
    End Sub
    Private Sub Pre_Flight_Analysis_Map_Density_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The form is disposed on every close, so each showing needs a new instance.
        Me.Dispose()
    End Sub
    Public Sub New()
        ' Scale_Mode_Auto_Set runs before the designer controls exist and Scale_Mode_Rescale_Set
        ' after them.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Pre_Flight_Individual_Date_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The graph combos are filled before the date list, so graph selections exist before any
        ' handler that reads them.
        Setup_Create_Graph(Graph_Colour, Graph_Type, Graph_Colour_Theme, Enable_Graph, Graph_Ignore_Zero, Graph_Backdrop_Colour, Chart_Backwall_Colour, 0)

        '-----------------
        'determine if individal and group are being used
        '-----------------
        If pass1 = 1 Then
            '--------------------
            'individual dates
            '--------------------
            Me.Text = "Individual Date Options"
            Label1.Text = "Individual Date to do the analysis on..."
            OpenSV("Qry_individual_date_list")
            ' MaxRowSV is used as the last row index, so the loop includes it; each row adds its
            ' description with its id as item data, which OK later converts to an integer.
            For xa = 0 To MaxRowSV
                ListBuild(Group, ViewSV("date_description", xa), ViewSV("in_date_id", xa))
            Next xa
        Else
            '--------------------
            'family dates
            '--------------------
            Me.Text = "Family Date Options"
            Label1.Text = "Family Date to do the analysis on..."
            OpenSV("Qry_family_date_list")
            For xa = 0 To MaxRowSV
                ' Family rows take their id from fam_date_id instead of in_date_id.
                ListBuild(Group, ViewSV("date_description", xa), ViewSV("fam_date_id", xa))
            Next xa
        End If
        ' With no rows the index stays -1, and OK then shows the choose-a-group message.
        If Group.Items.Count > 0 Then
            Group.SelectedIndex = 0
        End If
    End Sub

    Private Sub Group_DoubleClick(sender As Object, e As EventArgs) Handles Group.DoubleClick
        ' Double-clicking goes through the same checks as pressing OK.
        Btn_ok.PerformClick()
    End Sub

    Private Sub Group_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group.SelectedIndexChanged

    End Sub

    Private Sub Graph_Colour_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles Graph_Colour.DrawItem
        Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Graph_Colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Graph_Colour.SelectedIndexChanged

    End Sub

    Private Sub Enable_Graph_CheckedChanged(sender As Object, e As EventArgs) Handles Enable_Graph.CheckedChanged
        If Enable_Graph.Checked Then
            Graph_Panel.Enabled = True
        Else
            Graph_Panel.Enabled = False
        End If
    End Sub

    Private Sub Graph_Colour_Theme_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Graph_Colour_Theme.SelectedIndexChanged
        ' Only theme index 0 uses the single colour, so the colour combo and its label are
        ' disabled for every other theme.
        If Graph_Colour_Theme.SelectedIndex = 0 Then
            single_label.Enabled = True
            Graph_Colour.Enabled = True
        Else
            single_label.Enabled = False
            Graph_Colour.Enabled = False
        End If

    End Sub

    Private Sub Graph_Type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Graph_Type.SelectedIndexChanged
        '---------------------------
        'only enable colour theme when required
        '--------------------------
        If Graph_Type.SelectedIndex > -1 Then
            ' Uses the item data of the selected type, not its position. For types 3 to 6 the
            ' theme is reset to index 0, which through its own handler re-enables the single
            ' colour, and is then locked.
            Select Case CInt(ComboItemD(Graph_Type, -1))
                Case 3, 4, 5, 6
                    Graph_Colour_Theme.SelectedIndex = 0
                    Graph_theme_label.Enabled = False
                    Graph_Colour_Theme.Enabled = False
                Case Else
                    Graph_theme_label.Enabled = True
                    Graph_Colour_Theme.Enabled = True
            End Select
        End If
    End Sub

    Private Sub Graph_Backdrop_Colour_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles Graph_Backdrop_Colour.DrawItem
        ' Both colour combos share Draw_Colour_Combo to paint their items.
        Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Graph_Backdrop_Colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Graph_Backdrop_Colour.SelectedIndexChanged

    End Sub

    Private Sub Chart_Backwall_Colour_CheckedChanged(sender As Object, e As EventArgs) Handles Chart_Backwall_Colour.CheckedChanged

    End Sub

    Private Sub Graph_Ignore_Zero_CheckedChanged(sender As Object, e As EventArgs) Handles Graph_Ignore_Zero.CheckedChanged

    End Sub
End Class
