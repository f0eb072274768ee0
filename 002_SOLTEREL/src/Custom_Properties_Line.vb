''' <summary>
''' Shows and edits the weight and colour of one line object, the entry of Objects picked by pass1,
''' with a sample line previewing each choice. Load fills the weight list and colour combo from the
''' stored values, pass2 picks a vertical or horizontal title, and pass2 is then reset. Shown sets
''' loaded, so only later selection changes update the preview and set change. OK writes the weight
''' index and colour name back to the object and sets Propertie_change only if the user edited
''' something, while Cancel closes without writing.
''' </summary>
Public Class Custom_Properties_Line
    ''' <summary>
    ''' Stays 0 until Shown sets -1, so the SelectedIndexChanged events raised while Load fills the
    ''' combos are ignored and do not count as edits.
    ''' </summary>
    Dim loaded As Integer
    Dim pos As Integer
    ''' <summary>
    ''' Set to -1 by any user edit, and since True converts to -1 in VB, OK's "change = True" test
    ''' then matches.
    ''' </summary>
    Dim change As Integer
    Private Sub Properties_Line_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub
    Private Sub Custom_Properties_Line_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Help_Setup.LoadHelpKey(e, Tag)
    End Sub
    Public Sub New()

        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Properties_Line_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim File As String
        Dim error_str As String
        Try
            Help_Setup.LoadHelp(Me)
            If Custom_Report_Help = True Then
                Tag = 194
            End If


            File = ""
            Propertie_change = False

            ' Kept for OK, which writes back to the same entry.
            pos = pass1


            If pass2 = 1 Then
                Me.Text = "Vertical Line Properties"
            End If
            If pass2 = 2 Then
                Me.Text = "Horizontal Line Properties"
            End If

            ' Item i reads "Size i+1", and the stored Line_weight is the index, so a weight of 2
            ' selects "Size 3" and a sample width of 3.
            line_weight.Items.Add("Size 1")
            line_weight.Items.Add("Size 2")
            line_weight.Items.Add("Size 3")
            line_weight.Items.Add("Size 4")
            line_weight.Items.Add("Size 5")
            line_weight.Items.Add("Size 6")
            line_weight.Items.Add("Size 7")
            line_weight.Items.Add("Size 8")


            Try
                ' An out-of-range stored weight throws here and is swallowed, leaving the sample
                ' at its default width.
                line_weight.SelectedIndex = Objects(pos).Line_weight
                line_sample.BorderWidth = line_weight.SelectedIndex + 1
            Catch ex As Exception

            End Try

            Try
                ' File carries the colour name on to Setup_Colour_Combo, and stays empty if
                ' reading the object fails.
                File = Objects(pos).ForColor

                Dim Colour As Color = Color.FromName(File)

                Me.line_sample.BorderColor = Colour


            Catch ex As Exception

            End Try

            Try
                Common_Font_Colour.Setup_Colour_Combo(Colour_Options, File, 0)
            Catch ex As Exception

            End Try

            change = 0
            pass2 = 0
        Catch ex As Exception
            error_str = ""
            Error_Control.err("Custom Line Properties Load", ex, error_str, 0)
        End Try

    End Sub

    Private Sub line_weight_SelectedIndexChanged(sender As Object, e As EventArgs) Handles line_weight.SelectedIndexChanged
        If loaded = 0 Then
            Exit Sub

        End If
        change = -1

        line_sample.BorderWidth = line_weight.SelectedIndex + 1
    End Sub

    Private Sub Properties_Line_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        CursorFree()
        loaded = -1
    End Sub

    Private Sub Colour_Options_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Colour_Options.DrawItem
        Common_Font_Colour.Draw_Colour_Combo(sender, e)

    End Sub

    Private Sub Colour_Options_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Colour_Options.SelectedIndexChanged
        Try
            If loaded = 0 Then
                Exit Sub
            End If
            change = -1
            Dim Colour As Color
            Colour = Color.FromName(Common_Font_Colour.Get_Color_Name(Colour_Options))
            Me.line_sample.BorderColor = Colour
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Try
            ' The weight and colour are written back even when nothing changed, and only the
            ' global flag depends on an edit.
            If change = True Then
                Propertie_change = True
            End If
            Objects(pos).Line_weight = line_weight.SelectedIndex
            Dim return_str As String = Common_Font_Colour.Get_Color_Name(Colour_Options)
            Objects(pos).ForColor = return_str
        Catch ex As Exception

        End Try



        Me.Close()
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ' Cancel leaves Objects untouched.
        pass2 = True
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Help_Setup.LoadHelpButton(Tag)
    End Sub

End Class
