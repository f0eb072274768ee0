' Stand-in for the TX Text Control word-processing control: its enumerations and event argument types.
Namespace TXTextControl

    ' RichTextFormat 8 and PlainText 16 are the values the programs pass as numbers: a memo saved as RichTextFormat
    ' is loaded with 8, and the plain-text copy of an email is saved with 16.
    Public Enum StreamType
        InternalFormat = 1
        RichTextFormat = 8
        HTMLFormat = 4
        PlainText = 16
        InternalUnicodeFormat = 2
        ' Another name for the control's own format.
        DevelopmentFormat = 1
    End Enum

    Public Enum StringStreamType
        InternalFormat = 1
        RichTextFormat = 8
        HTMLFormat = 4
        PlainText = 16
        InternalUnicodeFormat = 2
    End Enum

    Public Enum TableAddPosition
        Before = 0
        After = 1
    End Enum

    Public Enum HorizontalAlignment
        Left = 0
        Center = 1
        Right = 2
    End Enum

    Public Enum ImageInsertionMode
        AsCharacter = 0
        Anchor = 1
        FixedOnPage = 2
        ' Other names: in the text flow, or displacing the text around it.
        Inline = 0
        AsImage = 0
        AsParagraph = 1
        DisplaceText = 1
    End Enum

    Public Enum ImageSaveMode
        SaveToDocument = 0
        SaveAsFileReference = 1
        SaveAsData = 2
        ' Other names: each keeps the image in the document.
        SaveWithDocument = 0
        EntireImage = 0
        Compressed = 0
        ConvertToJPEG = 0
        RTF = 0
        UseAlternativeText = 0
    End Enum

    ' Other names of the image modes: each value stands for the mode of the same meaning in ImageSaveMode or ImageInsertionMode.
    Public Enum SaveMode
        AsReference = ImageSaveMode.SaveAsFileReference
    End Enum

    Public Enum InsertionMode
        FrontOfText = ImageInsertionMode.Anchor
    End Enum

    Public Enum FontUnderlineStyle
        None = 0
        [Single] = 1
        [Double] = 2
        ' Other names, drawn as the nearest RichTextBox underline.
        NoUnderline = 0
        WordsOnly = 1
        DotDash = 1
        DoubleUnderLine = 2
    End Enum

    Public Enum ViewMode
        Normal = 0
        PageView = 1
        Draft = 2
        PrintLayout = 3
        WebView = 4
        NormalMultiPage = 5
    End Enum

    Public Enum EditMode
        Edit = 0
        ReadAndSelect = 1
        [ReadOnly] = 2
    End Enum

    Public Enum MeasuringUnit
        Twips = 0
        Inch = 1
        Centimeter = 2
        Point = 3
        Millimeter = 4
    End Enum

    ''' <summary>Border styles with the values of the Windows Forms ones, which the control takes.</summary>
    Public Enum BorderStyle
        None = 0
        FixedSingle = 1
        Fixed3D = 2
    End Enum

    Public Class HypertextLinkEventArgs
        Inherits EventArgs
        Public ReadOnly Property HypertextLink As HypertextLink
        Public Sub New(link As HypertextLink)
            HypertextLink = link
        End Sub
    End Class

    Public Class ImageEventArgs
        Inherits EventArgs
        Public ReadOnly Property Image As Image
        Public Sub New(image As Image)
            Me.Image = image
        End Sub
    End Class

    Public Class TextFrameEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub HypertextLinkEventHandler(sender As Object, e As HypertextLinkEventArgs)
    Public Delegate Sub ImageEventHandler(sender As Object, e As ImageEventArgs)

End Namespace
