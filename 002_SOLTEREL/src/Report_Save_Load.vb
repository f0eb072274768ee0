' Loads and saves a custom report layout as one binary file holding seven serialized objects in a
' fixed order: the report settings, the main object list, and five module-level lists of header,
' sub, sub-header, sub-section and sub-section-header objects. Loading reads them back in that
' same order, copies each active object's position and size onto the matching form control, picks
' its colour source from its Tag, and shows it. Fill_Background_Colour is the shared helper that
' turns a stored colour name into a control's BackColor. Saving writes to a temporary file first
' and only then replaces the target.
Imports Custom_Report
Module Report_Save_Load
    ''' <summary>
    ''' custom and Objects are replaced through ByRef, while the other five lists are assigned to
    ''' module-level variables. Objects is indexed by the same positions as ObjectArray, so it needs
    ''' at least UBound(ObjectArray)+1 entries.
    ''' </summary>
    Public Sub load_in_Custom_Report(ByRef custom As Object, ByRef Objects As Object, ByRef ObjectArray() As Object, ByVal fl As String)
        Dim ErrString As String
        Try
            ' Any failure opening or reading the file shows a message and exits before the control
            ' loop below, so no form control is changed.
            Try
                Dim Formatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter With {.Binder = New Custom_Structure_Binder}
                Using streamRead As New System.IO.FileStream(fl, System.IO.FileMode.Open)
                streamRead.Position = 0
                ' The read order must match the Serialize order in Save_Custom_Report, because
                ' each call consumes the next object in the stream.
                custom = Formatter.Deserialize(streamRead)
                Objects = Formatter.Deserialize(streamRead)
                Header_Objects = Formatter.Deserialize(streamRead)
                Sub_Objects = Formatter.Deserialize(streamRead)
                Sub_Header_objects = Formatter.Deserialize(streamRead)
                Sub_Section_Objects = Formatter.Deserialize(streamRead)
                Sub_Section_Header_Objects = Formatter.Deserialize(streamRead)

                streamRead.Close()
                streamRead.Dispose()
                End Using
            Catch ex As Exception
                MsgBox("Pastoral Care was unable to load the 'Custom Directory' file because it is corrupt.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End Try


            Dim Pos As Integer
            ' Page-number suppression is cleared on every load, whatever value was saved, and the
            ' Z_Order list is emptied before the controls are rebuilt.
            custom.suppress_page_numbering = False
            Custom_Report.Z_Order.Items.Clear()
            For Pos = 0 To UBound(ObjectArray)
                ' Only entries whose status is True are positioned and made visible. Other
                ' controls keep their current state.
                If Objects(Pos).status = True Then 'create form items
                    ObjectArray(Pos).Top = Objects(Pos).Top
                    ObjectArray(Pos).Left = Objects(Pos).Left
                    ObjectArray(Pos).Height = Objects(Pos).Height
                    ObjectArray(Pos).Width = Objects(Pos).width
                    If ObjectArray(Pos).Tag.ToString = "VLINE" Or ObjectArray(Pos).Tag.ToString = "HLINE" Then
                        ' Lines store ForColor rather than FillColor as their remembered colour
                        ' name.
                        Object_background_colour_memory(Pos) = Objects(Pos).ForColor ' transfer background colour names to variable
                        Fill_Background_Colour(Pos, Objects, ObjectArray)
                    End If
                    If ObjectArray(Pos).Tag.ToString = "LABEL" Then 'label font specific initialisations
                        ObjectArray(Pos).text = Objects(Pos).label_text
                        Object_background_colour_memory(Pos) = Objects(Pos).FillColor ' transfer background colour names to variable
                        Reset_Text_Properties(Pos, Objects, ObjectArray) 'ensure correct font
                        Fill_Background_Colour(Pos, Objects, ObjectArray) 'ensure background is not hidden
                    End If
                    If ObjectArray(Pos).Tag.ToString = "FRAME" Then ' fill bakground and store colour information
                        Object_background_colour_memory(Pos) = Objects(Pos).FillColor ' transfer background colour names to variable
                        Fill_Background_Colour(Pos, Objects, ObjectArray)
                    End If
                    ' Val of a word tag such as "LABEL" is 0, so only numeric tags reach this
                    ' branch. For example, a tag of "3" gives 3 and is handled as a text line.
                    If CInt(Val(ObjectArray(Pos).Tag.ToString)) > 0 Then  'line text objects
                        Object_background_colour_memory(Pos) = Objects(Pos).FillColor ' transfer background colour names to variable
                        Reset_Text_Properties(Pos, Objects, ObjectArray) ' reset font
                        Fill_Background_Colour(Pos, Objects, ObjectArray)
                    End If
                    If ObjectArray(Pos).Tag.ToString = "FRAME" Or ObjectArray(Pos).Tag.ToString = "LABEL" Then
                        ' This runs after the reset and fill calls above, so the remembered name
                        ' for frames and labels ends as the saved FillColor.
                        Object_background_colour_memory(Pos) = Objects(Pos).FillColor  ' prevents on the fly conversion to white with some fonts. 
                    End If
                    ObjectArray(Pos).Visible = True
                End If
            Next
        Catch ex As Exception
            ErrString = ""
            err("Custom Report Load", ex, ErrString, 0)
        End Try

    End Sub

    Public Sub Fill_Background_Colour(ByVal pos As Integer, ByRef Objects As Object, ByRef ObjectArray() As Object)
        ' Any error, such as a missing property, is skipped, and the control may keep its previous
        ' colour.
        On Error Resume Next
        Dim Backgr As String ' background colour name from object_background_colour_memory
        Dim BackCol As System.Drawing.Color
        ' A transparent fill always becomes White, even for lines whose remembered name came from
        ' ForColor.
        If UCase(Objects(pos).FillColor) = "TRANSPARENT" Then
            Backgr = "White" ' stops paper seep through 
        Else
            Backgr = Object_background_colour_memory(pos)
        End If
        If Len(Backgr) = 0 Then Backgr = "White" 'catch transparent backgrounds before version 12.54
        BackCol = System.Drawing.Color.FromName(Backgr) ' convert to system color
        ObjectArray(pos).backcolor = BackCol

    End Sub

    Public Sub Save_Custom_Report(ByRef custom As Object, ByRef Objects As Object, ByRef ObjectArray() As Object, ByVal fl As String)
        Dim ErrString As String
        Try
            ' The version is stamped before writing so that the saved settings carry the current
            ' version.
            custom.Version = Current_custom_verion
            Dim tmp As String = fl & ".tmp"
            Dim Formatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            ' FileMode.Create overwrites any .tmp file left over from an earlier run.
            Using Stream As New System.IO.FileStream(tmp, System.IO.FileMode.Create)
            Formatter.Serialize(Stream, custom)
            Formatter.Serialize(Stream, Objects)
            Formatter.Serialize(Stream, Header_Objects)
            Formatter.Serialize(Stream, Sub_Objects)
            Formatter.Serialize(Stream, Sub_Header_objects)
            Formatter.Serialize(Stream, Sub_Section_Objects)
            Formatter.Serialize(Stream, Sub_Section_Header_Objects)
            Stream.Close()
            Stream.Dispose()
            End Using
            ' The original is deleted only after all seven objects have been written, so a failure
            ' during serialization leaves it in place.
            If System.IO.File.Exists(fl) Then System.IO.File.Delete(fl)
            System.IO.File.Move(tmp, fl)
        Catch ex As Exception
            ErrString = ""
            err("Custom Directory Save Directory", ex, ErrString, 0)
        End Try

    End Sub
End Module
