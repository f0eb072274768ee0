' Saves a custom directory layout as a binary file and rebuilds the on-screen controls from it.
' Save_Custom_Directory serializes seven objects in a fixed order: the custom record, the
' per-control Objects array and five module-level header and sub-object collections.
' load_in_Custom_Directory reads them back in exactly that order, so both lists must change
' together. After loading, each active entry's position, size, text and colour are copied by index
' onto the matching control in ObjectArray, and Fill_Background_Colour turns the stored colour
' name into a BackColor.
Imports System.IO

Module Directory_Save_Load



    Public Sub load_in_Custom_Directory(ByRef custom As Object, ByRef Objects As Object, ByRef ObjectArray() As Object, ByVal fl As String)
        Dim i As Integer
        Dim ss As String

        Try

            ' A missing file is not an error: the sub returns and leaves custom, Objects and the
            ' controls untouched.
            If Not File.Exists(fl) Then Exit Sub
            Dim bf As IO.FileStream = Nothing
            Try
                ' The binder resolves the type names stored in the file through
                ' Custom_Structure_Binder while deserializing.
                Dim binary_file As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter With {.Binder = New Custom_Structure_Binder}
                bf = New IO.FileStream(fl, IO.FileMode.Open)

                bf.Position = 0
                ' These reads must follow the same sequence as the Serialize calls in
                ' Save_Custom_Directory, because reading one item out of place hands the wrong
                ' type to every later variable.
                custom = binary_file.Deserialize(bf)
                Objects = binary_file.Deserialize(bf)
                Header_Objects = binary_file.Deserialize(bf)
                Sub_Objects = binary_file.Deserialize(bf)
                Sub_Header_objects = binary_file.Deserialize(bf)
                Sub_Section_Objects = binary_file.Deserialize(bf)
                Sub_Section_Header_Objects = binary_file.Deserialize(bf)
                bf.Close()
                bf.Dispose()

            Catch ex As Exception
                ' A deserialization failure closes the stream and returns before any control is
                ' touched, though values already read into custom or Objects stay assigned.
                If bf IsNot Nothing Then bf.Close()
                MsgBox("Pastoral Care was unable to load the 'Custom Directory' file because it is corrupt.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End Try

            My.Forms.Custom_Directory.Z_Order.Items.Clear()


            ' The loop runs over the control array's bounds, so Objects needs at least as many
            ' entries; a shorter array raises an exception that the outer handler passes to err.
            For i = 0 To UBound(ObjectArray)
                ' Controls whose entry has status False keep their current position, size and
                ' visibility.
                If Objects(i).status = True Then
                    ObjectArray(i).Top = Objects(i).Top
                    ObjectArray(i).Left = Objects(i).Left
                    ObjectArray(i).Height = Objects(i).Height
                    ObjectArray(i).Width = Objects(i).width

                    ' Lines take their colour from ForColor, while labels, frames and numbered
                    ' tags use FillColor.
                    If ObjectArray(i).Tag.ToString = "VLINE" Or ObjectArray(i).Tag.ToString = "HLINE" Then
                        Object_background_colour_memory(i) = Objects(i).ForColor
                        Fill_Background_Colour(i, Objects, ObjectArray)
                    End If

                    If ObjectArray(i).Tag.ToString = "LABEL" Then
                        ObjectArray(i).text = Objects(i).label_text
                        Object_background_colour_memory(i) = Objects(i).FillColor
                        Reset_Text_Properties(i, Objects, ObjectArray)
                        Fill_Background_Colour(i, Objects, ObjectArray)
                    End If

                    If ObjectArray(i).Tag.ToString = "FRAME" Then
                        Object_background_colour_memory(i) = Objects(i).FillColor
                        Fill_Background_Colour(i, Objects, ObjectArray)
                    End If

                    ' A tag that reads as a positive number, such as "3", gets its text properties
                    ' reset and its colour filled. A non-numeric tag like "LABEL" gives Val 0 and
                    ' skips this block.
                    If CInt(Val(ObjectArray(i).Tag.ToString)) > 0 Then
                        Object_background_colour_memory(i) = Objects(i).FillColor

                        Reset_Text_Properties(i, Objects, ObjectArray)
                        Fill_Background_Colour(i, Objects, ObjectArray)
                    End If
                    If ObjectArray(i).Tag.ToString = "FRAME" Or ObjectArray(i).Tag.ToString = "LABEL" Then
                        Object_background_colour_memory(i) = Objects(i).FillColor
                    End If
                    ObjectArray(i).Visible = True

                End If
            Next
        Catch ex As Exception
            ss = ""
            err("Custom Directory Load", ex, ss, 0)
        End Try





    End Sub


    Public Sub Fill_Background_Colour(ByVal pos As Integer, ByRef Objects As Object, ByRef ObjectArray() As Object)

        Dim col_name As String
        Dim backcolor As Color

        ' Errors are skipped, so a bad index or a missing property leaves the control's colour
        ' unchanged instead of raising.
        On Error Resume Next
        ' The comparison ignores case, so "transparent" also maps to White.
        If UCase(Objects(pos).FillColor) = "TRANSPARENT" Then
            col_name = "White"
        Else
            col_name = Object_background_colour_memory(pos)
        End If

        ' An empty remembered name also falls back to White.
        If Len(col_name) = 0 Then col_name = "White"
        backcolor = System.Drawing.Color.FromName(col_name)
        ObjectArray(pos).backcolor = backcolor


    End Sub
    Public Sub Save_Custom_Directory(ByRef custom As Object, ByRef Objects As Object, ByRef ObjectArray() As Object, ByVal fl As String)
        Dim ss As String

        'ADDED 06-11-2012.
        'New Console (v13), direcotory addition (v4)

        Try
            ' The version is set before writing, so the saved record carries
            ' Current_custom_verion.
            custom.Version = Current_custom_verion
            ' Deleting first means the OpenOrCreate stream starts from an empty file rather than
            ' partly overwriting an older, longer one.
            If File.Exists(fl) Then File.Delete(fl)

            Dim binary_file As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Dim bf As New IO.FileStream(fl, IO.FileMode.OpenOrCreate)
            binary_file.Serialize(bf, custom) 'SINGLE RECORD.
            binary_file.Serialize(bf, Objects) 'SINGLE RECORD.
            binary_file.Serialize(bf, Header_Objects)
            binary_file.Serialize(bf, Sub_Objects)
            binary_file.Serialize(bf, Sub_Header_objects)
            binary_file.Serialize(bf, Sub_Section_Objects)
            binary_file.Serialize(bf, Sub_Section_Header_Objects)
            bf.Close()
            bf.Dispose()
70:

        Catch ex As Exception
            ss = ""
            err("Custom Directory Save Directory", ex, ss, 0)
        End Try


    End Sub
    Public Sub Save_Custom(ByVal fl As String)
        If File.Exists(fl) Then File.Delete(fl)

        Dim w As StreamWriter
        w = New StreamWriter(fl)
        w.WriteLine("Page Setup")


        w.WriteLine("Objects")
        ' Indices 0 through Current_Objects_Upperbound inclusive are visited, and only entries
        ' with status True have their public fields enumerated.
        For i As Integer = 0 To Current_Objects_Upperbound
            If Objects(i).status = True Then

                Dim fiArr As Reflection.FieldInfo() = Objects(i).GetType().GetFields()
                Dim fri As Reflection.FieldInfo
                For Each fri In fiArr
                    fri.GetValue(Objects(i))
                Next fri
            End If
        Next i

        w.Close()
        w.Dispose()


    End Sub

End Module
