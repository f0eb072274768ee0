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

    ''' <summary>
    ''' Hands a family (its 1-based record in Family_Details.dat; 0 for none) to RalvoZo's Email or SMS window the way that
    ''' window opens a caller's list: the family's addresses (ext ".eml": the family email and each member's email) or
    ''' mobiles (".sms") written as a list in lists_path, in the records of the main program's Communicator export (family
    ''' row first, then the members), named in group_to_open.
    ''' </summary>
    Public Sub Family_To_List(ByVal record As Integer, ByVal ext As String)
        group_to_open = ""
        If record < 1 Then Exit Sub
        Dim email As Boolean = ext = ".eml"
        FileOpen(1, Data_path & "Family_Details.dat", OpenMode.Random, OpenAccess.Read, , Len(Fm_Details) + 420)
        FileGet(1, Fm_Details, record)
        FileClose(1)
        Dim surname As String = ChkD(Fm_Details.F_Surname)
        Dim rows As New List(Of String())
        rows.Add({"-1", If(email, "Family Email", "Family Mobile"), "", ChkD(If(email, Fm_Details.F_Email, Fm_Details.F_Mobile))})
        FileOpen(2, Data_path & "Personal_Details.dat", OpenMode.Random, OpenAccess.Read, , Len(Ps_Details))
        For c As Integer = 0 To 50
            If Fm_Details.P_Person_id(c) < 1 Then Continue For
            FileGet(2, Ps_Details, Fm_Details.P_Position(c))
            rows.Add({"0", If(email, "Personal Email", "Personal Mobile"), ChkD(Ps_Details.P_Name), ChkD(If(email, Ps_Details.P_email, Ps_Details.P_Mobile))})
        Next
        FileClose(2)
        group_to_open = surname & " Family"
        If File.Exists(lists_path & group_to_open & ext) Then File.Delete(lists_path & group_to_open & ext)
        FileOpen(1, lists_path & group_to_open & ext, OpenMode.Random, OpenAccess.Write, , Len(Com_Send))
        Dim position As Integer = 0
        For Each row In rows.Where(Function(r) r(3) <> "")
            Com_Send.tag = 0
            Com_Send.family_group = CInt(row(0))
            Com_Send.E_type = row(1)
            Com_Send.E_Name = row(2)
            Com_Send.E_Surname = surname
            Com_Send.E_Data = row(3)
            position += 1
            FilePut(1, Com_Send, position)
        Next
        FileClose(1)
    End Sub

End Module
