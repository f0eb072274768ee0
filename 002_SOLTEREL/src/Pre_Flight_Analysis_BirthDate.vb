' A dialog that gathers a date, an adult-age threshold and graph display options before an
' analysis runs. On load, Setup_Create_Graph fills the graph controls, and their handlers enable
' or lock dependent choices. OK first checks the graph choices through Find_Graph_Values, then
' stores the results in shared variables. Cancel instead flags pass2.
Imports SOLTEREL.Common_Font_Colour
Imports SOLTEREL.Common_Scaling

Public Class Pre_Flight_Analysis_BirthDate
    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click

        ' A result of -1 exits here, leaving the form open and PassB and pass3 unchanged so the
        ' graph choices can be corrected.
        Dim result As Integer = Find_Graph_Values(Enable_Graph, Graph_Ignore_Zero, Graph_Type, Graph_Colour, Graph_Colour_Theme, Graph_Backdrop_Colour, Chart_Backwall_Colour)

        If result = -1 Then Exit Sub

        ' ALL GOOD!
        PassB = CStr(Todays_Date.Value)
        pass3 = CInt(Adult_Age_Begins_at.Value)

        Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        ' pass2 = -1 marks a cancel; the OK path never writes pass2.
        pass2 = -1
        Close()
    End Sub

    Private Sub Pre_Flight_Analysis_Map_Density_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The form is disposed as it closes, so each showing needs a new instance.
        MyBase.Dispose()
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Pre_Flight_Individual_Date_Load(sender As Object, e As EventArgs) Handles Me.Load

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

    Private Sub Enable_Graph_CheckedChanged(sender As Object, e As EventArgs) Handles Enable_Graph.CheckedChanged

        If Enable_Graph.Checked Then
            Graph_Panel.Enabled = True
        Else
            Graph_Panel.Enabled = False
        End If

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

    Private Sub Graph_Type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Graph_Type.SelectedIndexChanged

        If Graph_Type.SelectedIndex > -1 Then
            ' Item data 3 to 6 forces theme index 0 and locks the theme, which enables the
            ' single-colour picker through Graph_Colour_Theme_SelectedIndexChanged.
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
        Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Graph_Backdrop_Colour_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Graph_Backdrop_Colour.SelectedIndexChanged
    End Sub

    Private Sub Chart_Backwall_Colour_CheckedChanged(sender As Object, e As EventArgs) Handles Chart_Backwall_Colour.CheckedChanged
    End Sub
End Class
