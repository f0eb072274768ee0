' Reads the choices made on two roster setup forms and passes them to the report code, either as
' values returned from small getter functions or by copying them into shared Roster_ variables.
' The two Friend fields hold the form instances that every member reads, so both must be assigned
' before any member is called. The Load subs copy title, grid and shading settings in one pass,
' while the getters read the controls afresh on each call. Many getters return a checkbox's
' Boolean through an Integer return type, so True arrives as -1 and False as 0.
Imports System.Drawing.Text
Imports Custom_Report_Routines._Custom_Report_Definitions
Imports Custom_Report_Routines

Module Pre_Flight_Roster_Setup_Module
    ''' <summary>
    ''' Main setup form read by nearly every member here; if it is left as Nothing, any call that
    ''' reads it fails with a NullReferenceException.
    ''' </summary>
    Friend Access_Form_Roster_Setup As Pre_Flight_Roster_Setup
    ''' <summary>
    ''' Team setup form, read only by the Roster_Team_ getters apart from the alignment of comments.
    ''' </summary>
    Friend Access_Form_Roster_Team_Setup As Pre_Flight_Roster_Team_Setup

    Public Function Roster_Wide_Line_Between_Dates() As Integer
        Return Access_Form_Roster_Setup.broad.Checked
    End Function
    Public Function Roster_Shade_Between_Dates() As Integer
        Return Access_Form_Roster_Setup.Alternate_Date.Checked
    End Function
    Public Function Roster_Vertical_Centering() As Integer
        Return Access_Form_Roster_Setup.v_centre.Checked
    End Function
    ''' <summary>
    ''' True only when the first sizing option is selected, returned as -1; any other index,
    ''' including -1 for no selection, gives 0.
    ''' </summary>
    Public Function Roster_Cell_Sizing_setup() As Integer
        If Access_Form_Roster_Setup.Cell_sizing.SelectedIndex = 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function Roster_Number_Names_Per_Line() As Integer
        ' Val takes the leading number of the text, so "4" gives 4 and text with no leading digits
        ' gives 0.
        Return Val(ComboDesc(Access_Form_Roster_Setup.cell_amount, -1))
    End Function

    Public Function Roster_Left_Margin() As Integer
        ' An empty or non-numeric margin box gives 0 through Val.
        Return Val(Access_Form_Roster_Setup.roster_page_margin.Text)
    End Function
    Public Sub Roster_Load_Title_Details()
        Roster_Title_Font = Get_Font_Name(Access_Form_Roster_Setup.Title_font)

        Roster_Title_Colour = Get_Color_Name(Access_Form_Roster_Setup.Title_colour)
        Roster_Title_Bold = Access_Form_Roster_Setup.title_Bold.Checked
        Roster_Title_Italic = Access_Form_Roster_Setup.Title_Italic.Checked
        Roster_Title_underline = Access_Form_Roster_Setup.Title_Underline.Checked
        Roster_Title_Font_size = ComboItemD(Access_Form_Roster_Setup.Title_Font_size, -1)
        ' Each check runs in turn, so if several were checked the last one wins; if none is
        ' checked, Roster_Title_position keeps whatever value it held before.
        If Access_Form_Roster_Setup.Title_Left.Checked = True Then
            Roster_Title_position = 0
        End If
        If Access_Form_Roster_Setup.Title_Centre.Checked = True Then
            Roster_Title_position = 1
        End If
        If Access_Form_Roster_Setup.Title_Right.Checked = True Then
            Roster_Title_position = 2
        End If

    End Sub
    Public Sub Roster_Load_Shading_Colours()

        ' When Roster_Design_Duty_Top is 0, duty shading comes from Duty_Fill and its colour and
        ' event shading from side_fill and its colour; for any other value the pairs swap, so duty
        ' takes the side-fill settings and event takes the duty settings.
        If Roster_Design_Duty_Top = 0 Then
            If Access_Form_Roster_Setup.Duty_Fill.Checked = True Then
                Roster_Duty_Colour_Active = True
                ' The colour is only written when its fill is active, so an inactive fill leaves
                ' the previous colour in place.
                Roster_Duty_Colour = Get_Color_Name(Access_Form_Roster_Setup.Duty_Shading_Colour)
            Else
                Roster_Duty_Colour_Active = False
            End If
            If Access_Form_Roster_Setup.side_fill.Checked = True Then
                Roster_Event_Colour_Active = True
                Roster_Event_Colour = Get_Color_Name(Access_Form_Roster_Setup.Event_Shading_Colour)
            Else
                Roster_Event_Colour_Active = False
            End If
        Else
            If Access_Form_Roster_Setup.side_fill.Checked = True Then
                Roster_Duty_Colour_Active = True
                Roster_Duty_Colour = Get_Color_Name(Access_Form_Roster_Setup.Event_Shading_Colour)
            Else
                Roster_Duty_Colour_Active = False
            End If
            If Access_Form_Roster_Setup.Duty_Fill.Checked = True Then
                Roster_Event_Colour_Active = True
                Roster_Event_Colour = Get_Color_Name(Access_Form_Roster_Setup.Duty_Shading_Colour)
            Else
                Roster_Event_Colour_Active = False
            End If
        End If

        If Access_Form_Roster_Setup.Grid_fill.Checked = True Then
            Roster_Grid_Colour_Active = True
            Roster_Grid_Back_Colour = Get_Color_Name(Access_Form_Roster_Setup.Grid_Shading_Colour)
        Else
            Roster_Grid_Colour_Active = False
        End If

        ' Same checkbox that Roster_Shade_Between_Dates reports, so both always agree.
        If Access_Form_Roster_Setup.Alternate_Date.Checked = True Then
            Roster_Alternate_Date_Colour_Active = True
            Roster_Alternate_Date_Colour = Get_Color_Name(Access_Form_Roster_Setup.Alternate_Shading_Colour)
        Else
            Roster_Alternate_Date_Colour_Active = False
        End If

        If Access_Form_Roster_Setup.Enable_Highlight_Colour.Checked = True Then
            Roster_Personal_Highlight_Colour_active = True
            Roster_Personal_Highlight_Colour = Get_Color_Name(Access_Form_Roster_Setup.Personal_Highlight)
        Else
            Roster_Personal_Highlight_Colour_active = False
        End If

    End Sub


    Public Sub Roster_Load_Grid_Details()
        Roster_Grid_Font = Get_Font_Name(Access_Form_Roster_Setup.Grid_Font)

        Roster_Grid_Colour = Get_Color_Name(Access_Form_Roster_Setup.Grid_color)
        Roster_Grid_Bold = Access_Form_Roster_Setup.Grid_Bold.Checked
        Roster_Grid_Italic = Access_Form_Roster_Setup.Grid_Italic.Checked
        Roster_Grid_underline = Access_Form_Roster_Setup.Grid_underline.Checked
        Roster_Grid_Font_size = ComboItemD(Access_Form_Roster_Setup.Grid_Font_Size, -1)
        ' As with the title, a later checked button overrides an earlier one and no checked button
        ' leaves the old position.
        If Access_Form_Roster_Setup.Grid_left.Checked = True Then
            Roster_Grid_position = 0
        End If
        If Access_Form_Roster_Setup.Grid_centre.Checked = True Then
            Roster_Grid_position = 1
        End If
        If Access_Form_Roster_Setup.Grid_right.Checked = True Then
            Roster_Grid_position = 2
        End If
    End Sub

    ''' <summary>
    ''' Reads the same control as Roster_Vertical_Centering and so returns the same value.
    ''' </summary>
    Public Function Roster_Vertical_check() As Integer
        Return Access_Form_Roster_Setup.v_centre.Checked
    End Function

    Public Function Roster_Page_Size_setup() As Integer
        ' Returns the raw zero-based index, or -1 when nothing is selected.
        Return Access_Form_Roster_Setup.Page_Layout.SelectedIndex
    End Function
    Public Function Roster_Name_Format_setup() As Integer
        ' Adding 1 turns the zero-based index into a code starting at 1, so the first format gives
        ' 1 and no selection gives 0.
        Return Access_Form_Roster_Setup.Name_Format.SelectedIndex + 1
    End Function
    Public Function Roster_Date_Format_setup() As Integer
        Return Access_Form_Roster_Setup.Date_Format.SelectedIndex + 1
    End Function
    Public Function Roster_Substitute_text() As Integer
        Return Access_Form_Roster_Setup.substitute.Checked
    End Function
    Public Function Roster_Comment_Active_Setup() As Integer
        Return Access_Form_Roster_Setup.Include_comment.Checked
    End Function
    Public Function Roster_Team_Active_Setup() As Integer
        Return Access_Form_Roster_Team_Setup.teams.Checked
    End Function
    Public Function Roster_Team_Display_Active() As Integer
        Return Access_Form_Roster_Team_Setup.Display_team_members.Checked
    End Function
    Public Function Roster_Team_Report_Count() As Integer
        ' Count - 1 is the last valid index, so a caller looping from 0 to this value visits each
        ' item once; an empty list gives -1 and such a loop does not run.
        Return Access_Form_Roster_Team_Setup.team_output.Items.Count - 1 'to allow for loop request when it includes +1
    End Function
    Public Function Roster_Team_Report_Active(pos As Integer) As Integer
        ' pos must lie from 0 up to Roster_Team_Report_Count, otherwise GetItemChecked throws
        ' ArgumentOutOfRangeException; a checked item returns -1.
        Return Access_Form_Roster_Team_Setup.team_output.GetItemChecked(pos)
    End Function
    Public Function Roster_Team_Report_Item_Data(pos As Integer) As Integer
        Return ListItemD(Access_Form_Roster_Team_Setup.team_output, pos)
    End Function
    Public Function Roster_Team_Report_Event_Include() As Integer
        Return Access_Form_Roster_Team_Setup.team_event.Checked
    End Function
    Public Function Roster_Team_Report_Event_Name(pos As Integer) As String
        Return ListDesc(Access_Form_Roster_Team_Setup.event_team_list, pos)
    End Function
    Public Function Roster_Team_Alignment() As Integer
        ' Maps cell_text_1 to 1, cell_text_0 to 2 and cell_text_2 to 3, checked in that order, and
        ' falls back to 1 when none is checked.
        If Access_Form_Roster_Team_Setup.cell_text_1.Checked = True Then
            Return 1
        ElseIf Access_Form_Roster_Team_Setup.cell_text_0.Checked = True Then
            Return 2
        ElseIf Access_Form_Roster_Team_Setup.cell_text_2.Checked = True Then
            Return 3
        End If
        Return 1
    End Function
    Public Function Roster_Comment_Alignment() As Integer
        ' Left gives 1, middle 2 and right 3; with no button checked the result is 1, the same as
        ' left.
        If Access_Form_Roster_Setup.O_left.Checked = True Then
            Return 1
        ElseIf Access_Form_Roster_Setup.O_middle.Checked = True Then
            Return 2
        ElseIf Access_Form_Roster_Setup.O_Right.Checked = True Then
            Return 3
        End If
        Return 1
    End Function
    Public Function Roster_Comment_Text() As String
        ' Trim strips leading and trailing spaces, so a box holding only spaces yields an empty
        ' string.
        Return Trim(Access_Form_Roster_Setup.message.Text)
    End Function

End Module
