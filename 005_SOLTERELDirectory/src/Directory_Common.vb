Imports System.IO
''' <summary>
''' The Directory's list, field and portrait helpers that its forms call.
''' </summary>
Module Directory_Common

    ''' <summary>
    ''' A fixed-length field read back from an export record, without its padding of spaces or nulls.
    ''' </summary>
    Public Function ChkD(ByVal fld As Object) As String
        If fld Is Nothing OrElse IsDBNull(fld) Then Return ""
        Return CStr(fld).Replace(Chr(0), " ").Trim()
    End Function

    ''' <summary>
    ''' A list item that shows its text and keeps up to five values. ListItemD10 reads Value 1 to 5.
    ''' </summary>
    Public Class ItemData10
        Public Text As Object
        Public Values() As Object
        Public Sub New(ByVal dt As Object, ByVal ParamArray vl() As Object)
            Text = dt
            ' Arrays are copied, as the caller reads the next record into the same ones.
            For i As Integer = 0 To vl.Length - 1
                If TypeOf vl(i) Is Array Then vl(i) = CType(vl(i), Array).Clone()
            Next
            Values = vl
        End Sub
        Public Overrides Function ToString() As String
            Return CStr(Text)
        End Function
    End Class

    ''' <summary>
    ''' The values are kept in the order given, so Out_position 1 is the first value after the text.
    ''' </summary>
    Public Sub ListBuild10(ByVal list_box As ListBox, ByVal dt As Object, ByVal ParamArray vl() As Object)
        list_box.Items.Add(New ItemData10(dt, vl))
    End Sub

    Public Function ListItemD10(ByVal list_box As ListBox, ByVal Out_position As Integer, Optional ByVal pos As Integer = -1) As Object
        If pos = -1 Then pos = list_box.SelectedIndex
        If pos < 0 Then Return Nothing
        Return CType(list_box.Items(pos), ItemData10).Values(Out_position - 1)
    End Function

    Public Sub ListBuild12(ByVal list_box As ListBox, ByVal dt As Object, ByVal vl1 As Object)
        list_box.Items.Add(New ItemData10(dt, vl1))
    End Sub

    Public Function ListItemD12(ByVal list_box As ListBox, Optional ByVal pos As Integer = -1) As Object
        Return ListItemD10(list_box, 1, pos)
    End Function

    ''' <summary>
    ''' Shows a portrait file in the box, scaled down to fit it and centred. The file is not kept open.
    ''' </summary>
    Public Sub load_portrait(ByVal PictureBox1 As PictureBox, ByVal fl As String)
        If Developer_Edition = 0 Then On Error Resume Next
        Dim image1 As Image
        Using fs As New FileStream(fl, FileMode.Open, FileAccess.Read)
            image1 = New Bitmap(Image.FromStream(fs))
        End Using
        Dim factor As Single = 1
        If image1.Height > PictureBox1.Height Then factor = CSng(PictureBox1.Height / image1.Height)
        If image1.Width * factor > PictureBox1.Width Then factor = CSng(PictureBox1.Width / image1.Width)
        Dim scaledImage As New Bitmap(Math.Max(1, CInt(image1.Width * factor)), Math.Max(1, CInt(image1.Height * factor)))
        Using g As Graphics = Graphics.FromImage(scaledImage)
            g.DrawImage(image1, 0, 0, scaledImage.Width + 1, scaledImage.Height + 1)
        End Using
        PictureBox1.Image = scaledImage
        PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
    End Sub

End Module
