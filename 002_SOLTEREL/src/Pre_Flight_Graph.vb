''' <summary>
''' A dialog that collects graph settings. On load it hands its graph controls to Setup_Create_Graph
''' to fill them. OK passes the same controls to Find_Graph_Values and closes only if the result is
''' not -1. Cancel sets the shared pass2 to -1 and closes. Handlers enable or disable dependent
''' controls as the checkbox, theme and type change.
''' </summary>
Public Class Pre_Flight_Graph
    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        ' A return of -1 keeps the dialog open so the user can change the choices.
        Dim value = Find_Graph_Values(Enable_Graph, Graph_Ignore_Zero, Graph_Type, Graph_Colour, Graph_Colour_Theme, Graph_Backdrop_Colour, Chart_Backwall_Colour)
        If value <> -1 Then Me.Close()
    End Sub


    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        ' -1 in pass2 is how this dialog marks a cancel.
        pass2 = -1
        Me.Close()
    End Sub

    Private Sub Pre_Flight_Analysis_Map_Density_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The form is disposed on every close, so this instance cannot be shown again.
        Me.Dispose()
    End Sub

    Sub New()

        ' The scaling calls bracket InitializeComponent, one before and one after, so keep this
        ' order.
        Scale_Mode_Auto_Set(Me)

        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Pre_Flight_Individual_Date_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Setup_Create_Graph(Graph_Colour, Graph_Type, Graph_Colour_Theme, Enable_Graph, Graph_Ignore_Zero, Graph_Backdrop_Colour, Chart_Backwall_Colour, 0)
    End Sub

    Private Sub Group_DoubleClick(sender As Object, e As EventArgs)
        ' Double-click acts as OK, including its check on Find_Graph_Values.
        Btn_ok.PerformClick()
    End Sub


    Private Sub Group_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Graph_Colour_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Graph_Colour.DrawItem
        Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Graph_Colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Graph_Colour.SelectedIndexChanged

    End Sub

    Private Sub Enable_Graph_CheckedChanged(sender As Object, e As EventArgs) Handles Enable_Graph.CheckedChanged
        If Enable_Graph.Checked = True Then
            ' Disabling Graph_Panel also disables every control inside it.
            Graph_Panel.Enabled = True
        Else
            Graph_Panel.Enabled = False
        End If
    End Sub

    Private Sub Graph_Colour_Theme_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Graph_Colour_Theme.SelectedIndexChanged
        ' Only theme index 0 allows a single chosen colour.
        If Graph_Colour_Theme.SelectedIndex = 0 Then
            single_label.Enabled = True
            Graph_Colour.Enabled = True
        Else
            single_label.Enabled = False
            Graph_Colour.Enabled = False
        End If
    End Sub

    Private Sub Graph_Type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Graph_Type.SelectedIndexChanged
        If Graph_Type.SelectedIndex > -1 Then
            ' The test uses ComboItemD's value, not the index. Values 3 to 6 force and lock theme
            ' 0, which leaves Graph_Colour enabled.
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

    Private Sub Graph_Backdrop_Colour_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Graph_Backdrop_Colour.DrawItem
        ' Shares the colour-swatch drawing used by Graph_Colour.
        Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Graph_Backdrop_Colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Graph_Backdrop_Colour.SelectedIndexChanged

    End Sub
End Class
