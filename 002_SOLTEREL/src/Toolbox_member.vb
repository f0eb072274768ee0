''' <summary>
''' The program areas that ToolBox_Navigate and Program_area_change take (ps, prg).
''' </summary>
Public Enum Toolbox_member
    Export = 21
End Enum
