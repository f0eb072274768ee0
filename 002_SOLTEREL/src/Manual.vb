''' <summary>
''' The areas of the manual that Toolbox_Manual_specific_page opens at their page (its Area).
''' </summary>
Public Enum Manual
    Exports = 21
End Enum
