''' <summary>
''' Fills a caller-supplied, late-bound settings object with default page layout values: a 21 by
''' 29.7 portrait page with 0.6 margins, one preset Page_setting and every optional feature switched
''' off.
''' </summary>
Module Custom_Page_Startup

    ''' <summary>
    ''' Custom is an Object, so each member is resolved at run time; names must match the target's
    ''' members as spelled here, or the assignment fails.
    ''' </summary>
    Public Sub New_Custom_Page(type As Integer, ByRef Custom As Object)
        ' Only type 1 or 2 sets Page_setting (to 1 or 11); any other type keeps its old value,
        ' while every other field is still reset.
        If type = 1 Then Custom.Page_setting = 1
        If type = 2 Then Custom.Page_setting = 11
        Custom.Custom_width = 21
        Custom.Custom_Height = 29.7

        Custom.left_margin = 0.6
        Custom.Right_margin = 0.6
        Custom.Top_margin = 0.6
        Custom.bottom_margin = 0.6

        Custom.Mirror_Margins = False
        Custom.Mirror_Gutter = 0

        Custom.columns = 0
        Custom.columns_gap = 0.2
        Custom.Portrait_Paper = True
        Custom.Add_Alphabetical = False
        Custom.Alpabetical_font = "Arial"
        Custom.Alpabetical_font_size = 16
        Custom.Alpabetical_Colour = "Black"
        Custom.Alpabetical_Back_Colour = "Transparent"
        Custom.Alpha_bold = False
        Custom.Alpha_underline = False
        Custom.Alpha_Italic = False
        ' Of the three alignment flags, only left starts True.
        Custom.alpha_left = True
        Custom.alpha_middle = False
        Custom.alpha_right = False

        Custom.Add_Numbering = False
        Custom.Numbering_Font = "Arial"
        Custom.Numbering_Font_Size = 8
        Custom.Numbering_Location = 0
        Custom.Numbering_Bold = False
        Custom.Numbering_Italic = False
        Custom.Numbering_Underline = False
        Custom.Numbering_Color = "Black"
        Custom.Numbering_Alternate = False

        Custom.After_record = True
        Custom.After_alpha = False
        Custom.force_break_between_records = False

        Custom.Family_mode = False
        Custom.Individual_mode = False

        Custom.Enable_Record_line = False
        Custom.Enable_Page_line = False
        Custom.Line_records_colour = "Black"
        Custom.Line_page_colour = "Black"
        Custom.Line_records_weight = 0
        Custom.Line_page_weight = 0


    End Sub

End Module
