' Stand-in for TX Text Control (TXTextControl): the two image enum names 002's C_Flexible_Email_Control uses
' beside ImageSaveMode and ImageInsertionMode; each value stands for the mode of the same meaning there.
Namespace TXTextControl

    Public Enum SaveMode
        AsReference = ImageSaveMode.SaveAsFileReference
    End Enum

    Public Enum InsertionMode
        FrontOfText = ImageInsertionMode.Anchor
    End Enum

End Namespace
