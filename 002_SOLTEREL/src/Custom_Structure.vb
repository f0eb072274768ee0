' The layout records of a custom report or directory (page setup and the objects placed on it), that
' Report_Save_Load and Directory_Save_Load write with a BinaryFormatter and Customs_Main_Report reads back.
' Written from their callers: the files name them Global.Custom_Report.Custom_Structure.*, and, from inside
' the program's namespace, Custom_Report.Custom_Structure.* (the Custom_Report form's nested class below).
' Flags hold -1 for on and 0 for off, as the callers test them.
Namespace Global.Custom_Report

    Public Class Custom_Structure

        <Serializable()>
        Public Structure Page_Setup
            Public Version As Integer
            Public Page_setting As Integer
            Public Page_Width As Single
            Public Page_height As Single
            Public Custom_width As Single
            Public Custom_Height As Single
            Public Portrait_Paper As Integer
            Public left_margin As Single
            Public Right_margin As Single
            Public Top_margin As Single
            Public bottom_margin As Single
            Public Mirror_Margins As Integer
            Public Mirror_Gutter As Single
            Public columns As Integer
            Public columns_gap As Single

            Public Include_Title As Integer
            Public Include_page_break As Integer
            Public suppress_page_numbering As Integer
            Public Page_logo As String
            Public Header_logo As String
            Public Footer_logo As String

            Public Add_Alphabetical As Integer
            Public Alpabetical_font As String
            Public Alpabetical_font_size As Single
            Public Alpabetical_Colour As String
            Public Alpabetical_Back_Colour As String
            Public Alpha_bold As Integer
            Public Alpha_underline As Integer
            Public Alpha_Italic As Integer
            Public alpha_left As Integer
            Public alpha_middle As Integer
            Public alpha_right As Integer

            Public Add_Numbering As Integer
            Public Numbering_Font As String
            Public Numbering_Font_Size As Single
            Public Numbering_Location As Integer
            Public Numbering_Bold As Integer
            Public Numbering_Italic As Integer
            Public Numbering_Underline As Integer
            Public Numbering_Color As String
            Public Numbering_Alternate As Integer

            Public After_record As Integer
            Public After_alpha As Integer
            Public force_break_between_records As Integer
            Public Family_mode As Integer
            Public Individual_mode As Integer

            Public Enable_Record_line As Integer
            Public Enable_Page_line As Integer
            Public Line_records_colour As String
            Public Line_page_colour As String
            Public Line_records_weight As Integer
            Public Line_page_weight As Integer

            Public Spare_Setup_interger_1 As Integer

            ''' <summary>The sub-report shown in the section area (its index), and its two switches.</summary>
            Public Subs_Section_Active As Integer
            Public Subs_Section_Activate_only_if_data As Integer
            Public Subs_Section_Ignore_Family_record As Integer

            ' One slot per sub-report, sized by Startup_Shutdown (ReDim ... (30)).
            Public Subs_Active As Integer()
            Public Subs_Position As Integer()
            Public Subs_Number As Integer()
            Public Subs_Activate_only_if_data As Integer()
            Public Subs_Ignore_Family_record As Integer()
        End Structure

        ''' <summary>One object placed in a header area: its place, font, colours and text.</summary>
        <Serializable()>
        Public Structure Header_Objects
            Public status As Integer
            Public Zorder As Integer
            Public Top As Integer
            Public Left As Integer
            Public width As Integer
            Public Height As Integer
            Public Label_text As String
            Public Font As String
            Public Font_Size As Single
            Public Font_Bold As Integer
            Public Font_Italic As Integer
            Public Font_Underline As Integer
            Public Font_Alignment As Integer
            Public ForColor As String
            Public FillColor As String
            Public Line_weight As Integer
            Public Can_Grow As Integer
            Public Can_Shrink As Integer
        End Structure

        <Serializable()>
        Public Structure Sub_Header_Objects
            Public status As Integer
            Public Zorder As Integer
            Public Top As Integer
            Public Left As Integer
            Public width As Integer
            Public Height As Integer
            Public Label_text As String
            Public Font As String
            Public Font_Size As Single
            Public Font_Bold As Integer
            Public Font_Italic As Integer
            Public Font_Underline As Integer
            Public Font_Alignment As Integer
            Public ForColor As String
            Public FillColor As String
            Public Line_weight As Integer
            Public Can_Grow As Integer
            Public Can_Shrink As Integer
        End Structure

        <Serializable()>
        Public Structure Section_sub_Header_Objects
            Public status As Integer
            Public Zorder As Integer
            Public Top As Integer
            Public Left As Integer
            Public width As Integer
            Public Height As Integer
            Public Label_text As String
            Public Font As String
            Public Font_Size As Single
            Public Font_Bold As Integer
            Public Font_Italic As Integer
            Public Font_Underline As Integer
            Public Font_Alignment As Integer
            Public ForColor As String
            Public FillColor As String
            Public Line_weight As Integer
            Public Can_Grow As Integer
            Public Can_Shrink As Integer
        End Structure

        ''' <summary>One object placed in a sub-report.</summary>
        <Serializable()>
        Public Structure Sub_Report_Objects
            Public status As Integer
            Public Zorder As Integer
            Public Top As Integer
            Public Left As Integer
            Public width As Integer
            Public Height As Integer
            Public Label_text As String
            Public Label_Cancel As Integer
            Public Label_Cancel_position As Integer
            Public Font As String
            Public Font_Size As Single
            Public Font_Bold As Integer
            Public Font_Italic As Integer
            Public Font_Underline As Integer
            Public Font_Alignment As Integer
            Public ForColor As String
            Public FillColor As String
            Public Line_weight As Integer
            Public Can_Grow As Integer
            Public Can_Shrink As Integer
            Public Display_Only_in_Family_format As Integer
        End Structure

        ''' <summary>One object placed on the main report, with the flexible fields and portraits it
        ''' shows (arrays sized by the caller with ReDim) and the options of the name and address
        ''' objects.</summary>
        <Serializable()>
        Public Structure Main_Report_Objects
            Public status As Integer
            Public Zorder As Integer
            Public Top As Integer
            Public Left As Integer
            Public width As Integer
            Public Height As Integer
            Public Label_text As String
            Public Label_Cancel As Integer
            Public Label_Cancel_position As Integer
            Public Font As String
            Public Font_Size As Single
            Public Font_Bold As Integer
            Public Font_Italic As Integer
            Public Font_Underline As Integer
            Public Font_Alignment As Integer
            Public ForColor As String
            Public FillColor As String
            Public Line_weight As Integer
            Public Can_Grow As Integer
            Public Can_Shrink As Integer
            Public Flexi_Object_Active As Integer()
            Public Flexi_Object_Number As Integer()
            Public Flexi_Object_Position As Integer()
            Public Portrait_Object_Active As Integer()
            Public Portrait_Object_Number As Integer()
            Public Portrait_Object_Position As Integer()
            Public Portrait_Silouette As Integer
            Public Portrait_Force_settings As Integer
            Public Portrait_No_Portrait_No_print As Integer
            Public Child_Names_Direction As Integer
            Public Child_Personal_Details As Integer
            Public Adult_Personal_Details As Integer
            Public Display_Name_in_Family_mode_only As Integer
            Public Include_State As Integer
            Public Include_country As Integer
            Public Include_Map As Integer
            Public Dont_Print_Residential As Integer
        End Structure
    End Class
End Namespace

Partial Public Class Custom_Report
    ''' <summary>The close_program levels the section reports pass to err: a warning leaves the program running.</summary>
    Public Enum ERROR_LEVEL
        ERROR_WARNING = 0
    End Enum

    ''' <summary>Custom_Report.Custom_Structure.* named from inside the program are the same types.</summary>
    Public Class Custom_Structure
        Inherits Global.Custom_Report.Custom_Structure
    End Class
End Class
