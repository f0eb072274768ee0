''' <summary>
''' Saves and restores a combo box's selected index in a small .dat file under Local_setting_path,
''' one file per screen. Both routines map typ 1 to 9 to the same file names, so the two lists must
''' be changed together. The save routine writes the index as a single line. The restore routine
''' reads it with Val and falls back to index 0 when the file is missing. If the list has shrunk,
''' the index is also reset: for example, a saved 5 with 3 items makes SelectedIndex = 5 raise an
''' error, On Error Resume Next skips it, and 5 &gt; 2 then selects 0. The restore routine always
''' returns Nothing.
''' </summary>
Module Project_Listbox_Postion

  Sub Save_Project_Position(ByVal typ As Integer, ByVal C_box As ComboBox)
    On Error Resume Next
    Dim File_name As String = ""

    Select Case typ
      Case 1
        File_name = "Position_Venue.dat"
      Case 2
        File_name = "Position_Venue_Monthly.dat"
      Case 3
        File_name = "Position_Child_Safe.dat"
      Case 4
        File_name = "Position_Finance.dat"
      Case 5
        File_name = "Position_Library.dat"
      Case 6
        File_name = "Position_Roll.dat"
      Case 7
        File_name = "Position_Roster.dat"
      Case 8
        File_name = "Position_Weekly.dat"
      Case 9
        File_name = "Position_Class_Manager.dat"
    End Select
    Dim V As Integer = C_box.SelectedIndex

    Dim objWriter As New IO.StreamWriter(Local_setting_path & File_name)
    objWriter.WriteLine(V)
    objWriter.Close()
    objWriter.Dispose()
  End Sub
  Function Retrieve_Project_Position(ByVal typ As Integer, ByRef c_Box As ComboBox)
    On Error Resume Next
    Dim File_name As String = ""

    Select Case typ
      Case 1
        File_name = "Position_Venue.dat"
      Case 2
        File_name = "Position_Venue_Monthly.dat"
      Case 3
        File_name = "Position_Child_Safe.dat"
      Case 4
        File_name = "Position_Finance.dat"
      Case 5
        File_name = "Position_Library.dat"
      Case 6
        File_name = "Position_Roll.dat"
      Case 7
        File_name = "Position_Roster.dat"
      Case 8
        File_name = "Position_Weekly.dat"
      Case 9
        File_name = "Position_Class_Manager.dat"
    End Select
    Dim C As String = Local_setting_path & File_name

    If IO.File.Exists(C) Then
      Dim objReader As New IO.StreamReader(C)
      Dim D As Integer = Val(objReader.ReadLine())
      objReader.Close()
      objReader.Dispose()
      c_Box.SelectedIndex = D
      If D > c_Box.Items.Count - 1 Then
        c_Box.SelectedIndex = 0
      End If

    Else
      c_Box.SelectedIndex = 0

    End If


    Return Nothing

  End Function
End Module
