' The logo block of a name tag, as Global_setup hands it over: pass1 and pass2 print the picture and
' the text (-1), pass3 to pass8 the picture's height, width, top and left and the text's top and left,
' pass9 to pass11 bold, italic and underline, pass12 the font size, PassA the font, PassB the colour,
' PassC the text and PassD the logo file (a .plg under Logo_Path, without its extension). OK sets pass_1
' to -1 and hands the values back.
Public Class Name_Tag_Logo
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Function Sizes() As NumericUpDown()
        Return {Logo_Height, Logo_Width, Logo_Top, Logo_Left, Text_Top, Text_Left}
    End Function

    Private Sub Name_Tag_Logo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Include_Image.Checked = pass1 <> 0
        Include_Text.Checked = pass2 <> 0
        Dim values() As Integer = {pass3, pass4, pass5, pass6, pass7, pass8}
        For i = 0 To 5
            Sizes()(i).Value = Math.Max(0, Math.Min(1000, values(i)))
        Next
        Text_Bold.Checked = pass9 <> 0
        Text_Italic.Checked = pass10 <> 0
        Text_Underline.Checked = pass11 <> 0
        Font_Size.Value = Math.Max(0, Math.Min(1000, pass12))
        Logo_Font.Text = PassA
        Logo_Colour.Text = PassB
        Logo_Text.Text = PassC
        Load_File_Names(Logo_List, Logo_Path, "*.plg")
        Logo_List.SelectedIndex = Logo_List.FindStringExact(PassD)
    End Sub

    Private Sub btn_Ok_Click(sender As Object, e As EventArgs) Handles btn_Ok.Click
        pass1 = CInt(Include_Image.Checked)
        pass2 = CInt(Include_Text.Checked)
        pass3 = Logo_Height.Value : pass4 = Logo_Width.Value : pass5 = Logo_Top.Value
        pass6 = Logo_Left.Value : pass7 = Text_Top.Value : pass8 = Text_Left.Value
        pass9 = CInt(Text_Bold.Checked)
        pass10 = CInt(Text_Italic.Checked)
        pass11 = CInt(Text_Underline.Checked)
        pass12 = Font_Size.Value
        PassA = Trim(Logo_Font.Text)
        PassB = Trim(Logo_Colour.Text)
        PassC = Logo_Text.Text
        If Logo_List.SelectedIndex > -1 Then PassD = ListDesc(Logo_List, -1)
        pass_1 = -1
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub
End Class
