''' <summary>
''' A dialog for editing one entry of the shared Objects array, at index pass1: its line weight,
''' border colour and fill colour. Load copies the stored values into the controls and into the
''' Border_Sample preview. The change handlers then update the preview while the user edits. OK
''' writes the control values back to the entry, and Cancel sets pass2 to -1 instead. The loaded
''' flag stays zero until Shown, which keeps the handlers from reacting to values set during Load.
''' </summary>
Public Class Custom_Properties_Frame
    ''' <summary>
    ''' loaded becomes -1 in Shown; pos is the Objects index being edited; change is set by the
    ''' handlers (True stores -1 in an Integer) and read by OK.
    ''' </summary>
    Dim loaded, pos, change As Integer
    Private Sub Properties_Line_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub Custom_Properties_Frame_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()
        ' The auto scale mode is set before the controls are created and the rescale is applied
        ' after them.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Properties_Line_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim colour As String
        Dim fillcolour As String
        Dim lineColor As System.Drawing.Color
        Dim fillColor As System.Drawing.Color
        Try

            If Custom_Report_Help = True Then
                Me.Tag = 192
            End If
            Help_Setup.LoadHelp(Me)
            ' Cleared here so the caller sees a change only if OK finds one.
            Propertie_change = 0
            'defaults
            colour = ""
            fillcolour = ""
            ' pos keeps a copy of pass1, so later changes to pass1 do not move the edit. pass2
            ' stays 0 unless Cancel sets it to -1.
            pos = pass1
            pass2 = 0
            line_weight.Items.Add("Size 1")
            line_weight.Items.Add("Size 2")
            line_weight.Items.Add("Size 3")
            line_weight.Items.Add("Size 4")
            line_weight.Items.Add("Size 5")
            line_weight.Items.Add("Size 6")
            line_weight.Items.Add("Size 7")
            line_weight.Items.Add("Size 8")
            Try
                ' The stored weight is a zero-based list index and the preview width is one more:
                ' weight 2 selects "Size 3" and gives width 3. An index outside 0 to 7 throws here
                ' and the default selection is kept.
                line_weight.SelectedIndex = Objects(pos).Line_weight
                Border_Sample.BorderWidth = line_weight.SelectedIndex + 1
            Catch ex As Exception
            End Try
            Try
                colour = Objects(pos).ForColor
                lineColor = System.Drawing.Color.FromName(colour)
                Border_Sample.BorderColor = lineColor
                fillcolour = Objects(pos).FillColor
                fillColor = System.Drawing.Color.FromName(fillcolour)
                Border_Sample.FillColor = fillColor
            Catch ex As Exception
            End Try
            Try
                ' If reading the entry failed, the colour names are still the empty strings set
                ' above.
                Common_Font_Colour.Setup_Colour_Combo(Colour_Border, colour, 0)
                Common_Font_Colour.Setup_Colour_Combo(Colour_Background, fillcolour, -1)
            Catch ex As Exception
            End Try
            ' Assigning SelectedIndex above can fire the change handlers, so change is reset after
            ' all the setup.
            change = 0
        Catch ex As Exception
            Dim st1 As String = ""
            Call err("Custom Frame Properties Load", ex, st1, 0)
        End Try
    End Sub
    Private Sub line_weight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles line_weight.SelectedIndexChanged
        ' Events raised while Load fills the list are ignored until Shown sets loaded.
        If loaded <> 0 Then
            change = True
            Border_Sample.BorderWidth = line_weight.SelectedIndex + 1
        End If
    End Sub
    Private Sub Properties_Line_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        CommonSub.CursorFree()
        Me.loaded = -1
    End Sub
    Private Sub Colour_Options_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Colour_Border.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Colour_Options_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Colour_Border.SelectedIndexChanged
        Dim lineColor As System.Drawing.Color
        Try
            If loaded = 0 Then Exit Sub
            change = True
            lineColor = System.Drawing.Color.FromName(Get_Color_Name(Colour_Border))
            Border_Sample.BorderColor = lineColor
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        Dim colour As String
        Try
            ' The handlers store True as -1, so this comparison matches any edit; with no edit
            ' Propertie_change keeps its 0.
            If change = True Then Propertie_change = True


            ' All three values are written back even when nothing changed, and any error is
            ' ignored so the form still closes.
            Objects(pos).Line_weight = line_weight.SelectedIndex
            colour = Get_Color_Name(Colour_Border)
            Objects(pos).ForColor = colour
            colour = Get_Color_Name(Colour_Background)
            Objects(pos).FillColor = colour
        Catch ex As Exception
        End Try

        Me.Close()
    End Sub
    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        pass2 = -1
        Me.Close()
    End Sub

    Private Sub Colour_Background_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Colour_Background.DrawItem
        Call Draw_Colour_Combo(sender, e)
    End Sub

    Private Sub Colour_Background_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Colour_Background.SelectedIndexChanged
        Dim lineColor As System.Drawing.Color
        Try
            If loaded = 0 Then Exit Sub
            change = True
            lineColor = System.Drawing.Color.FromName(Get_Color_Name(Colour_Background))
            Border_Sample.FillColor = lineColor

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

End Class
