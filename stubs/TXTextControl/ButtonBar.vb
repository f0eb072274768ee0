' Stand-in for the TX Text Control word-processing control: ButtonBar, the formatting bar of a TextControl.
Namespace TXTextControl

    ''' <summary>Bold, italic, underline, font and size buttons acting on the selection of its TextControl.</summary>
    Public Class ButtonBar
        Inherits ToolStrip

        Private ReadOnly _font As New ToolStripComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 140}
        Private ReadOnly _size As New ToolStripComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 50}
        Public Property TextControl As TextControl

        Public Sub New()
            MyBase.New(New ToolStripItem() {})
            GripStyle = ToolStripGripStyle.Hidden
            For Each f In {"Arial", "Calibri", "Courier New", "Tahoma", "Times New Roman", "Verdana"}
                _font.Items.Add(f)
            Next
            For Each s In {8, 9, 10, 11, 12, 14, 16, 18, 20, 24, 28, 36}
                _size.Items.Add(s.ToString())
            Next
            AddHandler _font.SelectedIndexChanged, Sub() ApplyFont()
            AddHandler _size.SelectedIndexChanged, Sub() ApplyFont()
            Items.Add(_font)
            Items.Add(_size)
            Items.Add(New ToolStripSeparator)
            Items.Add(StyleButton("B", FontStyle.Bold))
            Items.Add(StyleButton("I", FontStyle.Italic))
            Items.Add(StyleButton("U", FontStyle.Underline))
            Items.Add(New ToolStripSeparator)
            Items.Add(AlignButton("Left", System.Windows.Forms.HorizontalAlignment.Left))
            Items.Add(AlignButton("Center", System.Windows.Forms.HorizontalAlignment.Center))
            Items.Add(AlignButton("Right", System.Windows.Forms.HorizontalAlignment.Right))
        End Sub

        Private Function StyleButton(text As String, style As FontStyle) As ToolStripButton
            Dim b As New ToolStripButton(text) With {.Font = New Font(Font, style)}
            AddHandler b.Click, Sub()
                                    If TextControl Is Nothing Then Return
                                    Dim f = If(TextControl.SelectionFont, TextControl.Font)
                                    TextControl.SelectionFont = New Font(f, f.Style Xor style)
                                End Sub
            Return b
        End Function

        Private Function AlignButton(text As String, align As System.Windows.Forms.HorizontalAlignment) As ToolStripButton
            Dim b As New ToolStripButton(text)
            AddHandler b.Click, Sub()
                                    If TextControl IsNot Nothing Then TextControl.SelectionAlignment = align
                                End Sub
            Return b
        End Function

        Private Sub ApplyFont()
            If TextControl Is Nothing Then Return
            Dim f = If(TextControl.SelectionFont, TextControl.Font)
            Dim family = If(_font.SelectedItem, f.FontFamily.Name).ToString()
            Dim size = If(_size.SelectedItem Is Nothing, f.Size, CSng(_size.SelectedItem))
            TextControl.SelectionFont = New Font(family, size, f.Style)
        End Sub
    End Class

End Namespace
