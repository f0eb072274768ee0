' Stand-in for the TX Text Control word-processing control: text fields (hypertext and document links) and images held in the text.
Namespace TXTextControl

    ''' <summary>A marked range of the text. Start is 1-based, as the control counts character positions.</summary>
    Public Class TextField
        Public Property Start As Integer
        Public Property Length As Integer
        Public Property ID As Integer
        Public Property Name As String = ""
        Friend Owner As TextControl

        Public Property Text As String
            Get
                If Owner Is Nothing Then Return _text
                Dim t = Owner.Text
                If Start < 1 OrElse Start - 1 + Length > t.Length Then Return ""
                Return t.Substring(Start - 1, Length)
            End Get
            Set(value As String)
                _text = value
                If Owner IsNot Nothing Then
                    Owner.ReplaceRange(Start - 1, Length, value)
                    Length = value.Length
                End If
            End Set
        End Property
        Private _text As String = ""
    End Class

    Public Class HypertextLink
        Inherits TextField
        Public Property Target As String = ""

        Public Sub New()
        End Sub

        Public Sub New(text As String, target As String)
            Me.Text = text
            Me.Target = target
        End Sub
    End Class

    Public Class DocumentLink
        Inherits TextField
        Public Property Target As String = ""
    End Class

    ''' <summary>Links of a control. GetItem gives the link at the input position, or Nothing.</summary>
    Public Class TextFieldCollection(Of T As TextField)
        Inherits System.Collections.ObjectModel.Collection(Of T)
        Friend Owner As TextControl

        Public Function GetItem() As T
            Dim pos = Owner.SelectionStart
            For Each f In Me
                If pos >= f.Start - 1 AndAlso pos <= f.Start - 1 + f.Length Then Return f
            Next
            Return Nothing
        End Function

        ''' <summary>Inserts the field's text at the 1-based position (-1: the input position) and marks it.</summary>
        Public Overloads Function Add(field As T, position As Integer) As Boolean
            Dim text = field.Text
            Dim at = If(position < 1, Owner.SelectionStart, position - 1)
            Owner.ReplaceRange(at, 0, text)
            field.Owner = Owner
            field.Start = at + 1
            field.Length = text.Length
            Add(field)
            Return True
        End Function

        ''' <summary>Marks the current selection as the field.</summary>
        Public Overloads Function Add(field As T) As Boolean
            If field.Owner Is Nothing Then
                If Owner.SelectionLength = 0 Then Return Add(field, -1)
                field.Owner = Owner
                field.Start = Owner.SelectionStart + 1
                field.Length = Owner.SelectionLength
            End If
            MyBase.Add(field)
            Return True
        End Function

        ''' <summary>Moves the fields behind an edit at position by delta characters.</summary>
        Friend Sub Shift(position As Integer, delta As Integer)
            For i = Count - 1 To 0 Step -1
                Dim f = Me(i)
                If f.Start - 1 >= position Then
                    f.Start += delta
                ElseIf f.Start - 1 + f.Length > position Then
                    f.Length = Math.Max(0, f.Length + delta)
                End If
                If f.Start < 1 OrElse f.Length = 0 Then RemoveAt(i)
            Next
        End Sub
    End Class

    Public Class HypertextLinkCollection
        Inherits TextFieldCollection(Of HypertextLink)
    End Class

    Public Class DocumentLinkCollection
        Inherits TextFieldCollection(Of DocumentLink)
    End Class

    ''' <summary>An image in the text. The control holds it as one object character (U+FFFC) at its place.</summary>
    Public Class Image
        Public Property FileName As String = ""
        Public Property InsertionMode As ImageInsertionMode = ImageInsertionMode.AsCharacter
        Public Property SaveMode As ImageSaveMode = ImageSaveMode.SaveToDocument
        Public Property Sizeable As Boolean = True
        Public Property ExportFilterIndex As Integer
        Public Property Name As String = ""
        Public Property ID As Integer
        ''' <summary>The src the image was loaded from, written back unchanged on save.</summary>
        Friend Source As String = ""

        Public Sub New()
        End Sub

        Public Sub New(fileName As String, filterIndex As Integer)
            Me.FileName = fileName
        End Sub
    End Class

    Public Class ImageCollection
        Inherits System.Collections.ObjectModel.Collection(Of Image)
        Friend Owner As TextControl

        ''' <summary>Places the image at the 1-based text position (-1: the input position).</summary>
        Public Overloads Function Add(image As Image, alignment As HorizontalAlignment, textPosition As Integer, insertionMode As ImageInsertionMode) As Boolean
            image.InsertionMode = insertionMode
            Dim at = If(textPosition < 1, Owner.SelectionStart, textPosition - 1)
            Dim index = Owner.Text.Substring(0, Math.Min(at, Owner.Text.Length)).Count(Function(c) c = TextControl.ObjectChar)
            Insert(index, image)
            Owner.ReplaceRange(at, 0, TextControl.ObjectChar)
            Owner.OnImageCreated(New ImageEventArgs(image))
            Return True
        End Function

        Public Overloads Function Add(image As Image, textPosition As Integer) As Boolean
            Return Add(image, HorizontalAlignment.Left, textPosition, ImageInsertionMode.AsCharacter)
        End Function

        Public Shadows Function GetEnumerator() As FrameBaseCollection.FrameBaseEnumerator
            Return New FrameBaseCollection.FrameBaseEnumerator(Items)
        End Function
    End Class

    Public Class FrameBaseCollection
        ''' <summary>Steps through a control's images.</summary>
        Public Class FrameBaseEnumerator
            Implements IEnumerator(Of Image)

            Private ReadOnly _items As IList(Of Image)
            Private _pos As Integer = -1

            Friend Sub New(items As IList(Of Image))
                _items = items
            End Sub

            Public ReadOnly Property Current As Image Implements IEnumerator(Of Image).Current
                Get
                    Return If(_pos >= 0 AndAlso _pos < _items.Count, _items(_pos), Nothing)
                End Get
            End Property

            Private ReadOnly Property CurrentObject As Object Implements IEnumerator.Current
                Get
                    Return Current
                End Get
            End Property

            Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
                _pos += 1
                Return _pos < _items.Count
            End Function

            Public Sub Reset() Implements IEnumerator.Reset
                _pos = -1
            End Sub

            Public Sub Dispose() Implements IDisposable.Dispose
            End Sub
        End Class
    End Class

End Namespace
