' Lets the user pick how the roster grid is displayed (grid and title fonts and sizes, date
' format, alignment, cell format, shading, bold titles) and stores those choices as a nine-line
' text file in the local_settings folder under Local_Path. On the first Load it fills the size
' combos and reads the file back into the controls. Closing the form writes the controls back to
' the file. Shown sets a flag so any later run of Load only recenters the form, and the read and
' write methods must keep the same line order.
Imports System.IO

Public Class Roster_View_Options
    Private Sub Roster_View_Options_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Save_View_Setup()
    End Sub

    Private Sub Roster_View_Options_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub
    ''' <summary>
    ''' Stays 0 until Shown sets it to -1; after that Load exits early, so the size combos are never
    ''' filled twice with duplicate entries.
    ''' </summary>
    Private loaded As Integer
    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set runs after
    ''' it, so keep the designer call between them.
    ''' </summary>
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Public Sub Roster_View_Options_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            If loaded = -1 Then
                Me.StartPosition = FormStartPosition.CenterScreen
                Exit Sub
            End If

            ' The file saves the SelectedIndex, not the point size, so entry order matters: index
            ' 5 means 14, and reordering or inserting entries would shift every saved setting.
            ComboBuild(Grid_Font_Size, "8", 8)
            ComboBuild(Grid_Font_Size, "9", 9)
            ComboBuild(Grid_Font_Size, "10", 10)
            ComboBuild(Grid_Font_Size, "11", 11)
            ComboBuild(Grid_Font_Size, "12", 12)
            ComboBuild(Grid_Font_Size, "14", 14)

            ComboBuild(Title_Font_Size, "8", 8)
            ComboBuild(Title_Font_Size, "9", 9)
            ComboBuild(Title_Font_Size, "10", 10)
            ComboBuild(Title_Font_Size, "11", 11)
            ComboBuild(Title_Font_Size, "12", 12)
            ComboBuild(Title_Font_Size, "14", 14)

            ' Left becomes ten times the form's width, so a 400-pixel-wide form starts at x =
            ' 4000.
            Me.Left = Me.Width * 10
            roster_View_Setup()
            LoadHelp(Me)
        Catch ex As Exception
            err("Roster View Options Load", ex, "", 0)
        End Try
    End Sub

    Public Sub roster_View_Setup()
        ' With On Error Resume Next, a line that fails to read or convert only skips its own
        ' assignment, and the rest of the settings still load.
        On Error Resume Next
        If File.Exists(Local_Path & "local_settings\" & "Roster_View.dat") Then
            Dim reader As New StreamReader(Local_Path & "local_settings\" & "Roster_View.dat")
            ' Line order is grid font name, grid size index, title font name, title size index,
            ' date format, alignment, cell format, shade flag, bold flag, the same order
            ' Save_View_Setup writes.
            Setup_Fonts_Combo(Grid_font, reader.ReadLine)
            Grid_Font_Size.SelectedIndex = Val(reader.ReadLine)
            Setup_Fonts_Combo(Title_font, reader.ReadLine)
            Title_Font_Size.SelectedIndex = Val(reader.ReadLine)
            ' A value outside 0 to 2 matches no Case, so the radio buttons keep their designer
            ' state.
            Select Case Val(reader.ReadLine)
                Case 0
                    date_format1.Checked = True
                Case 1
                    date_format2.Checked = True
                Case 2
                    date_format3.Checked = True
            End Select
            Select Case Val(reader.ReadLine)
                Case 0
                    Align_left.Checked = True
                Case 1
                    Align_middle.Checked = True
                Case 2
                    Align_Right.Checked = True
            End Select
            Select Case Val(reader.ReadLine)
                Case 0
                    Cell_format1.Checked = True
                Case 1
                    Cell_format2.Checked = True
                Case 2
                    Cell_format3.Checked = True
                Case 3
                    Cell_format4.Checked = True
                Case 4
                    Cell_format5.Checked = True
            End Select
            ' Only a stored 1 checks the box, and any other value unchecks it.
            If Val(reader.ReadLine) = 1 Then
                Shade.Checked = True
            Else
                Shade.Checked = False
            End If

            If Val(reader.ReadLine) = 1 Then
                Bold_Titles.Checked = True
            Else
                Bold_Titles.Checked = False
            End If
            reader.Close()
            reader.Dispose()
        Else
            ' With no saved file, both sizes start at the first entry ("8") and both fonts at
            ' Arial, while the radio buttons and check boxes keep their designer defaults.
            Grid_Font_Size.SelectedIndex = 0
            Title_Font_Size.SelectedIndex = 0
            Setup_Fonts_Combo(Grid_font, "Arial")
            Setup_Fonts_Combo(Title_font, "Arial")
        End If
    End Sub

    Public Sub Save_View_Setup()
        Dim date_format As Integer
        Dim Align_left As Integer
        Dim Cell_format As Integer
        Dim Shaded As Integer
        Dim Bold_Title As Integer
        On Error Resume Next
        If File.Exists(Local_Path & "local_settings\" & "Roster_View.dat") Then
            File.Delete(Local_Path & "local_settings\" & "Roster_View.dat")
        End If
        Dim writer As New StreamWriter(Local_Path & "local_settings\" & "Roster_View.dat")
        writer.WriteLine(Get_Font_Name(Grid_font))
        writer.WriteLine(Grid_Font_Size.SelectedIndex)
        writer.WriteLine(Get_Font_Name(Title_font))
        writer.WriteLine(Title_Font_Size.SelectedIndex)
        ' If no option is checked, the Integer keeps its default 0 and the first option is saved.
        ' The same holds for the alignment and cell format below.
        If date_format1.Checked Then date_format = 0
        If date_format2.Checked Then date_format = 1
        If date_format3.Checked Then date_format = 2
        writer.WriteLine(date_format)
        ' The local Integer Align_left hides the radio button of the same name, so Me. is needed
        ' to reach the control.
        If Me.Align_left.Checked Then Align_left = 0
        If Me.Align_middle.Checked Then Align_left = 1
        If Me.Align_Right.Checked Then Align_left = 2
        writer.WriteLine(Align_left)

        If Cell_format1.Checked Then Cell_format = 0
        If Cell_format2.Checked Then Cell_format = 1
        If Cell_format3.Checked Then Cell_format = 2
        If Cell_format4.Checked Then Cell_format = 3
        If Cell_format5.Checked Then Cell_format = 4
        writer.WriteLine(Cell_format)
        ' Check boxes are stored as 1 or 0 to match the Val(...) = 1 test in roster_View_Setup.
        If Shade.Checked Then Shaded = 1 Else Shaded = 0
        writer.WriteLine(Shaded)
        If Bold_Titles.Checked Then Bold_Title = 1 Else Bold_Title = 0
        writer.WriteLine(Bold_Title)
        writer.Close()
        writer.Dispose()
    End Sub

    ''' <summary>
    ''' Shown fires after the first Load has finished, so the full setup runs only once.
    ''' </summary>
    Public Sub Roster_View_Options_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        loaded = -1
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub L_font_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Grid_font.DrawItem
        Draw_Font_Combo(Grid_font, sender, e)
    End Sub

    Private Sub L_font_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Grid_font.SelectedIndexChanged

    End Sub


    Private Sub Title_font_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Title_font.DrawItem
        Draw_Font_Combo(Grid_font, sender, e)
    End Sub

    Private Sub Title_font_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Title_font.SelectedIndexChanged

    End Sub
End Class
