' Dialog that collects options for a birth-date analysis: a reference date, the age at which
' adulthood begins, a scale choice and graph settings. Load resets pass2 to 0 and fills the graph
' controls through Setup_Create_Graph. OK first passes the same graph controls to
' Find_Graph_Values, and only when that returns something other than -1 does it copy the choices
' into the shared PassB, pass3 and pass4 and close. Cancel sets pass2 to -1 instead, so the caller
' can tell the two outcomes apart.
Imports System.ComponentModel

Public Class Pre_Flight_Class_BirthDate
    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        ' A result of -1 keeps the dialog open and leaves PassB, pass3 and pass4 untouched.
        If Find_Graph_Values(Enable_Graph, Graph_Ignore_Zero, Graph_Type, Graph_Colour, Graph_Colour_Theme, Graph_Backdrop_Colour, Chart_Backwall_Colour) <> -1 Then
            PassB = CStr(Todays_Date.Value)
            pass3 = Convert.ToInt32(Adult_Age_Begins_at.Value)
            ' If neither scale option is checked, pass4 keeps whatever value it held before.
            If (scale1.Checked = True) Then
                pass4 = 1
            End If
            If (scale2.Checked = True) Then
                pass4 = 2
            End If
            Me.Close()
        End If
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass2 = -1
        Me.Close()
    End Sub

    Private Sub Pre_Flight_Analysis_Map_Density_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Sub New()
        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub


    Private Sub Pre_Flight_Individual_Date_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Clears any -1 left over from an earlier cancel.
        pass2 = 0
        Setup_Create_Graph(Graph_Colour, Graph_Type, Graph_Colour_Theme, Enable_Graph, Graph_Ignore_Zero, Graph_Backdrop_Colour, Chart_Backwall_Colour, 0)
    End Sub

    Private Sub Group_DoubleClick(sender As Object, e As EventArgs)
        Btn_ok.PerformClick()
    End Sub

    Private Sub Group_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Graph_Colour_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Graph_Colour.DrawItem
        Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Graph_Colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Graph_Colour.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The graph panel's controls can be changed only while graphing is enabled.
    ''' </summary>
    Private Sub Enable_Graph_CheckedChanged(sender As Object, e As EventArgs) Handles Enable_Graph.CheckedChanged
        If Enable_Graph.Checked = True Then
            Graph_Panel.Enabled = True
        Else
            Graph_Panel.Enabled = False
        End If
    End Sub

    Private Sub Graph_Colour_Theme_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Graph_Colour_Theme.SelectedIndexChanged
        ' Only theme index 0 uses the single colour picker, so other themes disable it.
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
            Dim graph_code As Integer = ComboItemD(Graph_Type, -1)
            ' Graph codes 3 to 6 force theme 0 and lock the theme combo. For example, code 4 sets
            ' the theme to index 0, which re-enables the single colour picker through the theme
            ' handler when the index changes.
            If graph_code = 3 Or graph_code = 4 Or graph_code = 5 Or graph_code = 6 Then
                '--multi colours
                Graph_Colour_Theme.SelectedIndex = 0
                Graph_theme_label.Enabled = False
                Graph_Colour_Theme.Enabled = False
            Else
                Graph_theme_label.Enabled = True
                Graph_Colour_Theme.Enabled = True
            End If
        End If
    End Sub

    Private Sub Graph_Backdrop_Colour_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Graph_Backdrop_Colour.DrawItem
        Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Graph_Backdrop_Colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Graph_Backdrop_Colour.SelectedIndexChanged
    End Sub

    Private Sub Chart_Backwall_Colour_CheckedChanged(sender As Object, e As EventArgs) Handles Chart_Backwall_Colour.CheckedChanged
    End Sub

    Private Sub Todays_Date_ValueChanged(sender As Object, e As EventArgs) Handles Todays_Date.ValueChanged
    End Sub

    Private Sub scale1_CheckedChanged(sender As Object, e As EventArgs) Handles scale1.CheckedChanged
        Label1.Enabled = True
        Adult_Age_Begins_at.Enabled = True
    End Sub

    Private Sub scale2_CheckedChanged(sender As Object, e As EventArgs) Handles scale2.CheckedChanged
        ' With scale 2, the adult-age input is disabled, but OK still copies its value into pass3.
        Label1.Enabled = False
        Adult_Age_Begins_at.Enabled = False
    End Sub
End Class
