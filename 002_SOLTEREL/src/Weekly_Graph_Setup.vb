''' <summary>
''' Lets the user set a weekly graph's type, colour theme, single colour, backdrop and back wall
''' colours, enable flag and zero handling. On first load Setup_Create_Graph is given these
''' controls. OK passes them to Find_Graph_Values and closes the form only if that call does not
''' return -1. The type picker governs the theme picker, which in turn governs the single colour
''' picker.
''' </summary>
Public Class Weekly_Graph_Setup
    Inherits System.Windows.Forms.Form
    Dim loaded As Integer

    Sub New()
        MyBase.New()

        ' Scaling is set before the designer builds the controls and rescaled after they exist.
        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Weekly_Graph_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' loaded stays 0 until Shown sets it to -1, so any Load raised after the form is first
        ' shown skips the set-up.
        If loaded <> -1 Then
            Call Setup_Create_Graph(Graph_Colour, Graph_Type, Graph_Colour_Theme, Enable_Graph, Graph_Ignore_Zero, Graph_Backdrop_Colour, Chart_Backwall_Colour, 1)
        End If
    End Sub

    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        ' On -1 the form stays open so the values can be corrected.
        If Find_Graph_Values(Enable_Graph, Graph_Ignore_Zero, Graph_Type, Graph_Colour, Graph_Colour_Theme, Graph_Backdrop_Colour, Chart_Backwall_Colour) = -1 Then
            Exit Sub
        End If

        Me.Close()
    End Sub

    Private Sub Graph_Colour_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Graph_Colour.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Graph_Colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Graph_Colour.SelectedIndexChanged
        Exit Sub
    End Sub
    Private Sub Graph_Backdrop_Colour_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Graph_Backdrop_Colour.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Graph_Backdrop_Colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Graph_Backdrop_Colour.SelectedIndexChanged
        Exit Sub
    End Sub
    Private Sub Graph_Type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Graph_Type.SelectedIndexChanged
        Dim graph_id As Integer

        If Graph_Type.SelectedIndex <= -1 Then
            Exit Sub
        End If

        ' The item data, not the list index, picks the case. Forcing theme index 0 for ids 3 to 6
        ' raises the theme handler below, which enables the single colour picker.
        graph_id = ComboItemD(Graph_Type, -1)
        Select Case graph_id
            Case 3, 4, 5, 6
                Graph_Colour_Theme.SelectedIndex = 0

                Graph_theme_label.Enabled = False
                Graph_Colour_Theme.Enabled = False

            Case Else
                Graph_theme_label.Enabled = True
                Graph_Colour_Theme.Enabled = True
        End Select
    End Sub

    Private Sub Graph_Colour_Theme_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Graph_Colour_Theme.SelectedIndexChanged

        If Graph_Colour_Theme.SelectedIndex = 0 Then
            single_label.Enabled = True
            Graph_Colour.Enabled = True
        Else
            single_label.Enabled = False
            Graph_Colour.Enabled = False
        End If
    End Sub

    Private Sub Weekly_Graph_Setup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1
    End Sub
End Class
