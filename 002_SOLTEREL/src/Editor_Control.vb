Module Editor_Control

    ''' <summary>
    ''' Rebuilds the selected entry from the current editor controls and puts it back at position
    ''' memory, normally the selected index it was taken from.
    ''' </summary>
    Public Sub Save_Persons_Details(ByVal memory As Integer, ByVal list_box As ListBox, ByVal text_box As TextBox, ByVal Status_list As ListBox, ByVal Group_list As ListBox, flexi_list As DataGridView, ByVal String_Data() As String, integer_data() As Integer)

        Dim old_name As String
        Dim m As Integer

        m = memory
        ' A negative position means there is nothing to save.
        If m <= -1 Then Exit Sub
E201:
        If Len(Trim(text_box.Text)) > 0 Then

            ' IF THE EDITTED FIELD IS NOT BLANK

            old_name = list_box.Items(list_box.SelectedIndex).ToString
            ' STORE ITEM TO BE EDITTED - (COULD BE OLD NAME OR NEW NAME)
        Else

            ' IF THE EDDITTED FIELD IS BLANK

            old_name = list_box.Items(list_box.SelectedIndex).ToString

        End If

        list_box.Items.RemoveAt(list_box.SelectedIndex) ' REMOVE THE ITEM TO BE EDITTED
        list_box.Items.Add(New Editor_Data_Control.Family_ItemData(old_name, Status_list, Group_list, flexi_list, String_Data, integer_data))
        list_box.SelectedIndex = (list_box.Items.Count - 1) ' GO TO JUST ADDED ITEM AT END
        ' Inserting its copy at m pushes the new item at the end one place down. The next line
        ' removes that last item, leaving the rebuilt item where the edited one was.
        list_box.Items.Insert(m, list_box.SelectedItem) ' INSERT IT WHERE EDITTED ITEM WAS
        list_box.Items.RemoveAt(list_box.Items.Count - 1) ' REMOVE TEMP ITEM WHICH IS NOW LAST ITEM UP FROM EDITTED ITEM

        ' Ends with no selection and an empty text box, ready for the next edit.
        list_box.SelectedIndex = m
        list_box.SelectedIndex = -1
        text_box.Text = ""

    End Sub

    Public Sub Add_New_Person(ByVal Adult As Integer, ByVal person_id As Integer, ByVal change_position As Integer, ByVal list_box As ListBox, ByVal Nm_box As ListBox, ByVal text_box As TextBox,
            ByVal B_Status As ListBox, ByVal B_Group As ListBox, ByVal B_Active As ListBox, B_Potential As ListBox,
            ByVal B_Medical As ListBox, B_Relationship As ListBox, B_in_Date As DataGridView, b_Flexi As DataGridView, b_sms As ListBox, b_email As ListBox, ByVal String_Data() As String, integer_data() As Integer, ByVal User_Family_Members As DataGridView)

        list_box.Items.Add(New Editor_ItemData(Trim(text_box.Text), person_id, change_position, B_Status, B_Group, B_Active, B_Potential, B_Medical, B_Relationship, B_in_Date, b_Flexi, b_sms, b_email, String_Data, integer_data))

        ' When this flag is non-zero, only the item list is updated, not the name list or the
        ' grid.
        If Updating_Records_Dont_Change_Anything = 0 Then

            ' -1 marks an adult; any other value adds the person as a child.
            If Adult = -1 Then

                Nm_box.Items.Add("(A) " & Trim(text_box.Text))
                User_Family_Members.Rows.Add("A", Trim(text_box.Text))

            Else

                Nm_box.Items.Add("(C) " & Trim(text_box.Text))
                User_Family_Members.Rows.Add("C", Trim(text_box.Text))

            End If

            ' Same width rule as in Rebuild_Family_Members_List; keep the two in step.
            If User_Family_Members.Rows.Count > 8 Then
                User_Family_Members.Columns(1).Width = 146
            Else
                User_Family_Members.Columns(1).Width = 162
            End If
        End If
        text_box.Text = "" ' CLEAR TEXTBOX AFTER NEW NAME HAS BEEN ADDED

    End Sub

    Public Sub Reset_editor_Arrays(ByRef String_Data() As String, ByRef Integer_Data() As Integer)

        Dim max As Integer

        max = UBound(String_Data)

        ' ReDim without Preserve keeps the upper bound but gives a fresh array with every element
        ' reset. A String array of bound 10 comes back as 11 Nothing entries. ByRef is needed so
        ' the caller's variable gets the new array.
        ReDim String_Data(max)

        max = UBound(Integer_Data)

        ReDim Integer_Data(max)

    End Sub

    Public Sub Editor_Edit_Given_Name(ByVal list_Box As ListBox, ByVal Text_Box As TextBox)

        If list_Box.SelectedIndex > -1 Then
            Text_Box.Text = list_Box.Items(list_Box.SelectedIndex).ToString
            Text_Box.Focus()
            ' The caret goes to the end, so typing adds to the existing name.
            Text_Box.SelectionStart = Len(Text_Box.Text)
        End If

    End Sub

    Public Function Editor_Family_Move_Up(ByRef child_list As ListBox, ByRef adult_list As ListBox, ByRef Nm_listbox As ListBox, ByRef primary_name_Ch As Integer, ByVal User_Family_Members As DataGridView) As Integer

        '  THIS FUNCTION IS PART OF THE FAMILY EDITOR PROCESS WHICH ALLOWS FAMILY MEMBERS TO BE MOVED UP OR DOWN WITHIN THE HIERARCHY ** FOR UP, SELECT CHILD_LIST, ADULT_LIST OR BOTH **

        Dim success As Integer

        '  CHECK IF EITHER THE 'MEMBER_LIST' OR THE 'ADULT_LIST' HAS AN ITEM SELECTED.
        If child_list.SelectedIndex > -1 Then ' CHILD MEMBER HAS BEEN SELECTED *******************

            If child_list.SelectedIndex = 0 Then  ' AT THE TOP OF THE MEMBER LIST 

                '  SO MOVE IT OUT OF THE MEMBER LIST AND INTO THE ADULT LIST INTO THE LAST MEMBER POSITION

                If adult_list.Items.Count < 2 Then ' ARE THERE ONLY TWO ADULTS 

                    Dim help As Integer = child_list.SelectedIndex  ' IF YES, THEN 1 IN MEMBER AND 1 IN ADULT
                    adult_list.Items.Add(child_list.SelectedItem) ' ADD THE MEMBER ITEM INTO ADULT LIST
                    child_list.Items.RemoveAt(child_list.SelectedIndex) ' DELETE THE MEMBER ITEM
                    child_list.SelectedIndex = -1
                    ' With one adult before the move, the child lands at index 1; with none it
                    ' lands at index 0.
                    If adult_list.Items.Count = 1 Then adult_list.SelectedIndex = 0 : Else : adult_list.SelectedIndex = 1
                    success = -1

                Else ' IF NO, THEN MORE THAN 2 ADULTS & MORE THAN 1 MEMBER

                    Dim help2, help As Integer
                    help2 = child_list.SelectedIndex
                    help = adult_list.Items.Count + help2
                    ' Index 2 puts the child just below the second adult. The second adult then
                    ' goes to the top of the child list, so the adult count stays the same.
                    ' Example: adults [A, B, C] and child D become adults [A, D, C] and children
                    ' [B, ...].
                    adult_list.Items.Insert(2, child_list.SelectedItem) ' ADD THE MEMBER ITEM INTO ADULT LIST
                    child_list.Items.RemoveAt(child_list.SelectedIndex) ' DELETE THE MEMBER ITEM

                    ' Index 1 is the second adult; the primary at index 0 keeps its place.
                    adult_list.SelectedIndex = 1 ' NOW MOVE THE TOP ADULT BACK TO THE MEMBER LIST
                    child_list.Items.Insert(0, adult_list.SelectedItem)
                    adult_list.Items.RemoveAt(adult_list.SelectedIndex)
                    child_list.SelectedIndex = -1
                    adult_list.SelectedIndex = 1
                    success = -1

                End If

            Else ' MEMBER SELECTED NOT REACHED THE TOP YET (ITS NOT POSITION 0)

                Dim help As Integer = child_list.SelectedIndex - 1  ' SELECT PREVIOUS MEMBER ITEM POSITION
                ' The copy inserted above pushes the original to help + 2, where it is removed,
                ' and the copy stays at help.
                child_list.Items.Insert(help, child_list.SelectedItem) ' INSERT MEMBER ITEM ABOVE PERVIOUS MEMBER ITEM
                child_list.Items.RemoveAt(help + 2) ' REMOVE MEMBER ITEM
                child_list.SelectedIndex = help ' SELECT MEMBER ITEM
                success = -1

            End If

        Else ' ADULT MEMBER HAS BEEN SELECTED

            ' Index 0 is the primary adult, so only adults below it can move up.
            If adult_list.SelectedIndex > 0 Then ' AT THE TOP OF THE FAMILY - DON'T DO ANYTHING ******

                Startup_Shutdown.address_book_refresh = -1

                Dim help As Integer = adult_list.SelectedIndex - 1  ' SELECT PREVIOUS ADULT ITEM POSITION
                adult_list.Items.Insert(help, adult_list.SelectedItem) ' INSERT ADULT ITEM ABOVE PERVIOUS ADULT
                adult_list.Items.RemoveAt(help + 2) ' REMOVE ADULT
                adult_list.SelectedIndex = help
                success = -1
                ' An adult reaching index 0 becomes the new primary, and primary_name_Ch reports
                ' this to the caller.
                If adult_list.SelectedIndex = 0 Then
                    primary_name_Ch = -1
                End If

            Else

                If child_list.SelectedIndex = -1 And adult_list.SelectedIndex = -1 Then
                    MsgBox("A person needs to be selected before attempting to move them", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Unable to move this person any higher within the family file", MsgBoxStyle.Information, Pc)
                End If

            End If

        End If

        ' The display lists are rebuilt only after a move, which is also the only case that
        ' returns -1.
        If success = -1 Then
            Rebuild_Family_Members_List(adult_list, child_list, Nm_listbox, User_Family_Members)
        End If

        If success = -1 Then
            Editor_Family_Move_Up = -1
            Exit Function
        End If

        Editor_Family_Move_Up = 0

    End Function

    Public Sub Rebuild_Family_Members_List(ByRef adult_list As ListBox, ByRef child_list As ListBox, ByVal Family_Members As ListBox, ByVal User_Family_Members As DataGridView)

        If Pre_fill_Family = -1 Then Exit Sub

        Dim String_Data(Detail_Data_Dim_amount) As String
        Dim Tempor As String
        Tempor = ""

        ' Raised for the whole rebuild and lowered at the end, so row changes made here can be
        ' told apart from edits.
        rebuilding_Editor_user_list = -1

        Family_Members.Items.Clear()

        User_Family_Members.Rows.Clear()
        User_Family_Members.Refresh()

        For i = 0 To adult_list.Items.Count - 1
            Family_Editor_Load_String_Array(adult_list, String_Data, i)

            ' String_Data(0) holds the status as text. An empty or missing status matches Nothing
            ' and gets no suffix, and "3" shows as " (Archive)". The suffixes follow the
            ' In_Condition columns set in Work_Out_Individual_Condition.
            Select Case String_Data(0)
                Case Is = Nothing
                    Tempor = ""
                Case Is = 0
                    Tempor = ""
                Case Is = 1
                    Tempor = " (Privacy)"
                Case Is = 2
                    Tempor = " (Prospect)"
                Case Is = 3
                    Tempor = " (Archive)"
                Case Is = 4
                    Tempor = " (Contact)"
                Case Is = 5
                    Tempor = " (Deceased)"
            End Select

            User_Family_Members.Rows.Add("A", adult_list.Items(i).ToString & Tempor)
            Family_Members.Items.Add("(A) " & adult_list.Items(i).ToString & Tempor)
        Next

        For j = 0 To child_list.Items.Count - 1
            Family_Editor_Load_String_Array(child_list, String_Data, j)

            Select Case String_Data(0)
                Case Is = Nothing
                    Tempor = ""
                Case Is = 0
                    Tempor = ""
                Case Is = 1
                    Tempor = " (Privacy)"
                Case Is = 2
                    Tempor = " (Prospect)"
                Case Is = 3
                    Tempor = " (Archive)"
                Case Is = 4
                    Tempor = " (Contact)"
                Case Is = 5
                    Tempor = " (Deceased)"
            End Select

            Family_Members.Items.Add("(C) " & child_list.Items(j).ToString & Tempor)
            User_Family_Members.Rows.Add("C", child_list.Items(j).ToString & Tempor)
        Next

        If User_Family_Members.Rows.Count > 8 Then
            User_Family_Members.Columns(1).Width = 146
        Else
            User_Family_Members.Columns(1).Width = 162
        End If

        ' Colours are set per row, so this must run after all rows have been added.
        Turn_master_family_list_enable_on_off(User_Family_Members)
        rebuilding_Editor_user_list = 0

    End Sub

    Public Sub Turn_master_family_list_enable_on_off(ByVal user_family_members As DataGridView)

        If user_family_members.Enabled = False Then

            user_family_members.BackgroundColor = Color.LightGray

            For x = 0 To user_family_members.Rows.Count - 1

                user_family_members.Rows(x).DefaultCellStyle.BackColor = Color.Turquoise
                user_family_members.Rows(x).DefaultCellStyle.ForeColor = Color.Gray

            Next

            user_family_members.DefaultCellStyle.SelectionBackColor = Color.Turquoise

        Else

            user_family_members.BackgroundColor = Color.White

            For x = 0 To user_family_members.Rows.Count - 1

                user_family_members.Rows(x).DefaultCellStyle.BackColor = Color.White
                user_family_members.Rows(x).DefaultCellStyle.ForeColor = Color.Black

            Next

            user_family_members.DefaultCellStyle.SelectionBackColor = Color.DarkSlateBlue

        End If

    End Sub

    Public Function Editor_Family_Move_down(ByRef child_list As ListBox, ByRef adult_list As ListBox, ByRef Nm_listbox As ListBox, ByRef primary_name_Ch As Integer, ByVal User_Family_Members As DataGridView) As Integer

        '  THIS FUNCTION IS PART OF THE FAMILY EDITOR PROCESS WHICH ALLOWS FAMILY MEMBERS TO BE MOVED UP OR DOWN WITHIN THE HIERARCHY ** FOR UP, SELECT CHILD_LIST, ADULT_LIST OR BOTH **

        '  CHECK IF EITHER THE ' CHILD_LIST ' OR THE 'ADULT_LIST' HAS AN ITEM SELECTED.

        Dim success As Integer

        If adult_list.SelectedIndex > -1 Then ' ADULT MEMBER HAS BEEN SELECTED *******************

            If adult_list.SelectedIndex = 0 Then ' AT THE TOP OF THE ADULT LIST

                primary_name_Ch = -1

                '  SO OVER TAKE THE MEMBER BENEATH IT

                If adult_list.Items.Count = 1 Then ' JUST BE ONE ADULT IN THE LIST

                    ' A family must keep at least one adult, so a lone adult with no children
                    ' cannot move down.
                    If child_list.Items.Count = 0 Then

                        MsgBox("Unable to move this person, as you must always have at least one person as the primary adult in the family.", MsgBoxStyle.Information, Pc)
                        Return 0

                    End If

                    ' One adult with children is a straight swap: the first child takes the
                    ' primary place at index 0 and the former primary becomes the first child.
                    child_list.SelectedIndex = 0
                    adult_list.Items.Insert(0, child_list.SelectedItem) ' ADD THE MEMBER ITEM INTO ADULT LIST at TOP
                    child_list.Items.RemoveAt(child_list.SelectedIndex) ' DELETE THE MEMBER ITEM
                    adult_list.SelectedIndex = 1 ' NOW MOVE THE TOP ADULT BACK TO THE ADULT LIST
                    child_list.Items.Insert(0, adult_list.SelectedItem)
                    adult_list.Items.RemoveAt(adult_list.SelectedIndex)
                    child_list.SelectedIndex = 0
                    adult_list.SelectedIndex = -1
                    success = -1
                    primary_name_Ch = -1

                ElseIf adult_list.SelectedIndex = 1 Then

                    child_list.SelectedIndex = 0
                    adult_list.Items.Insert(1, child_list.SelectedItem) ' ADD THE MEMBER ITEM INTO ADULT LIST at TOP
                    child_list.Items.RemoveAt(child_list.SelectedIndex) ' DELETE THE MEMBER ITEM
                    adult_list.SelectedIndex = 1 ' NOW MOVE THE 2ND ADULT BACK TO THE ADULT LIST
                    child_list.Items.Insert(0, adult_list.SelectedItem)
                    adult_list.Items.RemoveAt(adult_list.SelectedIndex)
                    child_list.SelectedIndex = 0
                    adult_list.SelectedIndex = -1
                    success = -1

                Else

                    If adult_list.SelectedIndex = 0 Then primary_name_Ch = -1

                    ' Inserting two places down puts the copy after the next adult, and removing
                    ' the original above it leaves the copy at help - 1. Example: [A, B, C] with A
                    ' selected becomes [A, B, A, C], then [B, A, C], with A selected at 1.
                    Dim help As Integer = adult_list.SelectedIndex + 2  ' SELECT BELOW ADULT ITEM POSITION PLUS 2
                    adult_list.Items.Insert(help, adult_list.SelectedItem) ' INSERT ADULT ITEM BELOW NEXT ADULT ITEM
                    adult_list.Items.RemoveAt(adult_list.SelectedIndex) ' REMOVE ADULT
                    adult_list.SelectedIndex = help - 1
                    success = -1

                End If

            Else

                '  ANOTHER ADULT MEMBER HASN'T BEEN SELECTED SO JUST MOVE ADULT ITEM DOWN ONE PLACE

                ' The selected adult below the top is moved to the top of the child list.
                child_list.Items.Insert(0, adult_list.SelectedItem) ' INSERT THE SELECTED ADULT ITEM INTO THE TOP OF THE MEMBER_LIST
                adult_list.Items.RemoveAt(adult_list.SelectedIndex) '  REMOVE THE ADULT
                child_list.SelectedIndex = 0
                adult_list.SelectedIndex = -1
                success = -1

            End If

        Else 'MEMBER LIST HAS BEEN SELECTED FOR CONSIDERATION ***********

            ' A selected index of -1 also passes this test whenever there are children, so the
            ' no-selection check has to sit inside it.
            If child_list.SelectedIndex < child_list.Items.Count - 1 Then

                '  IF NO ADULTS SELECTED BUT MEMBER IS THEN MOVE SELECTED MEMBER DOWN ONE PLACE

                If child_list.SelectedIndex = -1 Then
                    MsgBox("A person needs to be selected before attempting to move them", MsgBoxStyle.Information, Pc)
                    Return 0
                End If

                ' Same move for children: a child selected at index 2 is inserted at 4 and ends up
                ' at 3.
                Dim help As Integer = child_list.SelectedIndex + 2  ' SELECT BELOW MEMBER ITEM POSITION PLUS 2
                child_list.Items.Insert(help, child_list.SelectedItem) ' INSERT MEMBER ITEM BELOW NEXT MEMBER ITEM
                child_list.Items.RemoveAt(child_list.SelectedIndex) ' REMOVE MEMBER
                child_list.SelectedIndex = help - 1
                success = -1

            Else

                '  BUT IF ITS BEEN SELECTED AND IT'S THE LAST MEMEBER IN THE LIST, DON'T DO ANYTHING

                MsgBox("Unable to move this person any lower in the family file", MsgBoxStyle.Information, Pc)

            End If

        End If

        If success = -1 Then
            Rebuild_Family_Members_List(adult_list, child_list, Nm_listbox, User_Family_Members)
        End If

        If success = -1 Then
            Editor_Family_Move_down = -1
        Else
            Editor_Family_Move_down = 0
        End If

    End Function

    Public Sub load_portrait(ByVal PictureBox1 As PictureBox, ByVal fl As String)

        ' In the developer edition errors are not suppressed, so a bad portrait file raises them.
        If Developer_Edition = 0 Then  ' <----  BETTER TO OPERATE WITHOUT PORTRAIT DISPLAYED IF ERROR OCCURS
            On Error Resume Next
        End If

        Dim actHeight As Integer
        Dim actWidth As Integer
        Dim imgHeight As Integer
        Dim imgWidth As Integer

        Dim fs As New System.IO.FileStream(fl, System.IO.FileMode.Open, System.IO.FileAccess.Read)

        PictureBox1.SizeMode = PictureBoxSizeMode.Normal

        '  Set dimensions for the PictureBox.
        actHeight = PictureBox1.Height
        actWidth = PictureBox1.Width

        Dim image1 As Image = System.Drawing.Image.FromStream(fs)

        ' Get image dimensions.
        imgHeight = image1.Height
        imgWidth = image1.Width

        ' Calculate resizing factor.
        Dim factor As Single = 1

        ' The scale is only ever reduced, so small images keep their size. Example: a 300 x 400
        ' image in a 150 x 200 box gets 200/400 = 0.5 and shows at 150 x 200. A 600 x 200 image
        ' keeps 1 for height, then gets 150/600 = 0.25 for width, giving 150 x 50.
        If imgHeight > actHeight Then
            ' Height is primary factor if both are too large.
            ' Called only if height is too large (primary).
            factor = CSng(actHeight / imgHeight)
        End If

        ' Width is tested after the height factor is applied, so the final factor fits both sides.
        If imgWidth * factor > actWidth Then
            ' Only called if width is too large.
            factor = CSng(actWidth / imgWidth)
        End If

        ' Display the image.
        PictureBox1.Image = image1

        ' Create a Bitmap from the original Image.
        Dim original As New Bitmap(PictureBox1.Image)

        '  Create a scaled Bitmap with smaller size.
        Dim scaledImage As New Bitmap(CInt(original.Width * factor), CInt(original.Height * factor))

        ' Now set new scaled portrait on loaded image and display.
        Dim g As Graphics = Graphics.FromImage(scaledImage)
        g.DrawImage(original, 0, 0, scaledImage.Width + 1, scaledImage.Height + 1)
        PictureBox1.Image = scaledImage
        PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
        g.Dispose()
        original.Dispose()
        image1.Dispose()

        ' The stream is closed only after the scaled copy is drawn, since an image read with
        ' FromStream needs its stream open while it is in use.
        fs.Close()

    End Sub

    Public Sub Work_Out_Individual_Condition(ByVal Adult_list As ListBox, ByVal Child_list As ListBox, ByVal String_Data() As String, ByRef In_Condition(,) As Integer, ByRef Preffered_Name() As String, ByRef Preffered_Name_hidden() As Integer, ByVal integer_Data() As Integer)

        '   COLUMN 1 ==========================> (1-member of privacy group) (2-prospective member) (3-archive member) (4-contact details)

        Dim nummer As Integer = -1
        Dim Status As Double

        ' Each person gets one row of six flags, with at most one set: 0 none, 1 privacy, 2
        ' prospect, 3 archive, 4 contact, 5 deceased. Preffered_Name, Preffered_Name_hidden and
        ' In_Condition must hold an entry for every adult and child.
        For i = 0 To Adult_list.Items.Count - 1

            nummer = nummer + 1
            Family_Editor_Load_String_Array(Adult_list, String_Data, i)
            Family_Editor_Load_Integer_Array(Adult_list, integer_Data, i)
            Preffered_Name(nummer) = String_Data(4)
            Preffered_Name_hidden(nummer) = integer_Data(2)

            ' Val turns an empty or non-numeric status into 0, which marks column 0. The Nothing
            ' test below matches the same value.
            Status = Val(String_Data(0))

            If Status = 0 Then
                In_Condition(0, nummer) = 1
                In_Condition(1, nummer) = 0
                In_Condition(2, nummer) = 0
                In_Condition(3, nummer) = 0
                In_Condition(4, nummer) = 0
                In_Condition(5, nummer) = 0
            End If

            If Status = Nothing Then
                In_Condition(0, nummer) = 1
                In_Condition(1, nummer) = 0
                In_Condition(2, nummer) = 0
                In_Condition(3, nummer) = 0
                In_Condition(4, nummer) = 0
                In_Condition(5, nummer) = 0
            End If

            If Status = 1 Then
                In_Condition(0, nummer) = 0
                In_Condition(1, nummer) = 1
                In_Condition(2, nummer) = 0
                In_Condition(3, nummer) = 0
                In_Condition(4, nummer) = 0
                In_Condition(5, nummer) = 0
            End If

            If Status = 2 Then
                In_Condition(0, nummer) = 0
                In_Condition(1, nummer) = 0
                In_Condition(2, nummer) = 1
                In_Condition(3, nummer) = 0
                In_Condition(4, nummer) = 0
                In_Condition(5, nummer) = 0
            End If

            If Status = 3 Then
                In_Condition(0, nummer) = 0
                In_Condition(1, nummer) = 0
                In_Condition(2, nummer) = 0
                In_Condition(3, nummer) = 1
                In_Condition(4, nummer) = 0
                In_Condition(5, nummer) = 0
            End If

            If Status = 4 Then
                In_Condition(0, nummer) = 0
                In_Condition(1, nummer) = 0
                In_Condition(2, nummer) = 0
                In_Condition(3, nummer) = 0
                In_Condition(4, nummer) = 1
                In_Condition(5, nummer) = 0
            End If
            If Status = 5 Then
                In_Condition(0, nummer) = 0
                In_Condition(1, nummer) = 0
                In_Condition(2, nummer) = 0
                In_Condition(3, nummer) = 0
                In_Condition(4, nummer) = 0
                In_Condition(5, nummer) = 1
            End If

        Next


        For j = 0 To Child_list.Items.Count - 1

            nummer = nummer + 1
            Family_Editor_Load_String_Array(Child_list, String_Data, j)
            Family_Editor_Load_Integer_Array(Child_list, integer_Data, j)
            Preffered_Name(nummer) = String_Data(4)
            Preffered_Name_hidden(nummer) = integer_Data(2)

            ' Children's status is matched directly against the numbers rather than through Val,
            ' and an empty string matches the Nothing case.
            Select Case (String_Data(0))

                Case Is = Nothing

                    In_Condition(0, nummer) = 1
                    In_Condition(1, nummer) = 0
                    In_Condition(2, nummer) = 0
                    In_Condition(3, nummer) = 0
                    In_Condition(4, nummer) = 0
                    In_Condition(5, nummer) = 0

                Case Is = 0

                    In_Condition(0, nummer) = 1
                    In_Condition(1, nummer) = 0
                    In_Condition(2, nummer) = 0
                    In_Condition(3, nummer) = 0
                    In_Condition(4, nummer) = 0
                    In_Condition(5, nummer) = 0

                Case Is = 1

                    In_Condition(0, nummer) = 0
                    In_Condition(1, nummer) = 1
                    In_Condition(2, nummer) = 0
                    In_Condition(3, nummer) = 0
                    In_Condition(4, nummer) = 0
                    In_Condition(5, nummer) = 0

                Case Is = 2

                    In_Condition(0, nummer) = 0
                    In_Condition(1, nummer) = 0
                    In_Condition(2, nummer) = 1
                    In_Condition(3, nummer) = 0
                    In_Condition(4, nummer) = 0
                    In_Condition(5, nummer) = 0

                Case Is = 3

                    In_Condition(0, nummer) = 0
                    In_Condition(1, nummer) = 0
                    In_Condition(2, nummer) = 0
                    In_Condition(3, nummer) = 1
                    In_Condition(4, nummer) = 0
                    In_Condition(5, nummer) = 0

                Case Is = 4
                    In_Condition(0, nummer) = 0
                    In_Condition(1, nummer) = 0
                    In_Condition(2, nummer) = 0
                    In_Condition(3, nummer) = 0
                    In_Condition(4, nummer) = 1
                    In_Condition(5, nummer) = 0

                Case Is = 5
                    In_Condition(0, nummer) = 0
                    In_Condition(1, nummer) = 0
                    In_Condition(2, nummer) = 0
                    In_Condition(3, nummer) = 0
                    In_Condition(4, nummer) = 0
                    In_Condition(5, nummer) = 1

            End Select

        Next

    End Sub

    Public Sub Work_Out_Marital_status(ByVal Adult_list As ListBox, ByVal Child_list As ListBox, ByRef Primary_Marital As Integer, ByRef Secondary_Marital As Integer, ByVal In_Condition(,) As Integer, ByVal Family_Status_Primary As Integer, ByVal Family_Status_Secondary As Integer)

        Dim total_file_members_no As Integer
        total_file_members_no = Adult_list.Items.Count + Child_list.Items.Count

        Dim All_Members_Deceased As Integer
        Dim Not_All_Members_Deceased As Integer
        Not_All_Members_Deceased = 0
        All_Members_Deceased = 0

        ' All_Members_Deceased becomes -1 when at least one child has column 5 set, and
        ' Not_All_Members_Deceased becomes -1 when at least one child does not. With no children
        ' both stay 0.
        For i = 0 To Child_list.Items.Count - 1
            ' Rows in In_Condition run adults first, then children, so a child's row is its index
            ' plus the adult count. Work_Out_Individual_Condition fills them in this order and
            ' Rebuild_Family_Members_List shows them in it.
            If (In_Condition(5, i + Adult_list.Items.Count) = 1) Then
                All_Members_Deceased = -1
            Else
                Not_All_Members_Deceased = -1
            End If
        Next

        Dim primary_member As Integer
        Dim adult_only As Integer

        Dim also_all_primary_deceased As Integer

        Dim marital_status As Integer
        ' Worked codes: one living adult with two living children gives 2. Two adults and no
        ' children give 3. Two adults with one living and one deceased child give 15. A lone adult
        ' whose only child is deceased gives 9. A deceased adult always gives 16.
        For ii = 0 To Adult_list.Items.Count - 1

            primary_member = 0
            adult_only = 0
            also_all_primary_deceased = 0

            If (In_Condition(5, ii) = 1) Then
                marital_status = 16
            Else

                '  PRIMARY STATUS ********************************************************************************

                If (Adult_list.Items.Count = 1) Then
                    primary_member = -1
                Else
                    adult_only = -1
                    If ii = 0 AndAlso In_Condition(5, 1) = 1 Then
                        primary_member = -1
                        also_all_primary_deceased = -1
                    End If

                    If ii = 1 AndAlso In_Condition(5, 0) = 1 Then
                        primary_member = -1
                        also_all_primary_deceased = -1
                    End If

                End If

                'SECONDARY STATUS  ***************************************************************************

                If primary_member = -1 And Not_All_Members_Deceased = 0 Then

                    marital_status = 1
                    If also_all_primary_deceased = -1 Then marital_status = 8
                    If All_Members_Deceased = -1 Then marital_status = 9
                    If also_all_primary_deceased = -1 And All_Members_Deceased = -1 Then marital_status = 10

                ElseIf primary_member = -1 And Not_All_Members_Deceased = -1 Then

                    marital_status = 2
                    If also_all_primary_deceased = -1 Then marital_status = 11
                    If All_Members_Deceased = -1 Then marital_status = 12
                    If also_all_primary_deceased = -1 And All_Members_Deceased = -1 Then marital_status = 13

                ElseIf adult_only = -1 And Not_All_Members_Deceased = 0 Then

                    marital_status = 3
                    If All_Members_Deceased = -1 Then marital_status = 14

                ElseIf adult_only = -1 And Not_All_Members_Deceased = -1 Then

                    marital_status = 4
                    If All_Members_Deceased = -1 Then marital_status = 15

                End If

            End If

            ' Only the first two adults are reported, and a non-zero family status passed in
            ' overrides the worked-out code. With no adults neither output is written, and with
            ' one adult Secondary_Marital keeps its incoming value.
            If ii = 0 Then
                If Family_Status_Primary = 0 Then
                    Primary_Marital = marital_status
                Else
                    Primary_Marital = Family_Status_Primary
                End If
            End If

            If ii = 1 Then
                If Family_Status_Secondary = 0 Then
                    Secondary_Marital = marital_status
                Else
                    Secondary_Marital = Family_Status_Secondary
                End If
            End If
        Next

    End Sub

    Public Sub Clean_Roster_Records(ByVal adult_list As ListBox, ByVal child_list As ListBox)

        ' Errors are passed over, so a failed delete does not stop the remaining tables or people.
        On Error Resume Next

        Dim bac As Integer
        For i = 0 To adult_list.Items.Count - 1
            Family_Editor_Load_person_id(adult_list, bac, i)
            ' Reset_indiviudal_rosters clears the same three roster tables; keep both in step.
            OpenSE2("SELECT * FROM [tbl_roster_people] WHERE [person_id]= " & bac & ";")
            DeleteAllRowsSE2()
            SaveSE2()
            OpenSE2("SELECT * FROM [tbl_roster_not_connected] WHERE  [not_to_be_connected]= " & bac & ";")
            DeleteAllRowsSE2()
            SaveSE2()
            OpenSE2("SELECT * FROM [tbl_roster_to_connected] WHERE  [to_be_connected]= " & bac & ";")
            DeleteAllRowsSE2()
            SaveSE2()
        Next

        For j = 0 To child_list.Items.Count - 1
            Family_Editor_Load_person_id(child_list, bac, j)
            OpenSE2("SELECT * FROM [tbl_roster_people] WHERE [person_id]= " & bac & ";")
            DeleteAllRowsSE2()
            SaveSE2()
            OpenSE2("SELECT * FROM [tbl_roster_not_connected] WHERE  [not_to_be_connected]= " & bac & ";")
            DeleteAllRowsSE2()
            SaveSE2()
            OpenSE2("SELECT * FROM [tbl_roster_to_connected] WHERE  [to_be_connected]= " & bac & ";")
            DeleteAllRowsSE2()
            SaveSE2()
        Next
    End Sub

    Public Sub Reset_indiviudal_rosters(id As Integer)

        On Error Resume Next

        Dim bac As Integer

        bac = id
        OpenSE2("SELECT * FROM [tbl_roster_people] WHERE [person_id]= " & bac & ";")
        DeleteAllRowsSE2()
        SaveSE2()
        OpenSE2("SELECT * FROM [tbl_roster_not_connected] WHERE  [not_to_be_connected]= " & bac & ";")
        DeleteAllRowsSE2()
        SaveSE2()
        OpenSE2("SELECT * FROM [tbl_roster_to_connected] WHERE  [to_be_connected]= " & bac & ";")
        DeleteAllRowsSE2()
        SaveSE2()

    End Sub


    Public Function Test_If_CarePlus_Files_Exist(ByVal op As Integer, ByVal adult_list As ListBox, ByVal child_list As ListBox, ByVal person_id As Integer) As Integer

        Dim cou As Integer
        cou = 0

        Dim total As Integer
        Dim bac(adult_list.Items.Count + child_list.Items.Count - 1) As Integer
        Dim bac2 As Integer
        total = 0

        ' op 1 checks every adult and child of the family, and op 2 checks only person_id. Any
        ' other op returns 0.
        If op = 1 Then

            pass1 = 2

            cou = -1
            For i = 0 To adult_list.Items.Count - 1
                cou = cou + 1
                Family_Editor_Load_person_id(adult_list, bac2, i)
                bac(cou) = bac2
                total = total + 1
            Next

            For j = 0 To child_list.Items.Count - 1
                cou = cou + 1
                Family_Editor_Load_person_id(child_list, bac2, j)
                bac(cou) = bac2
                total = total + 1
            Next

        End If

        If op = 2 Then

            pass1 = 1
            bac(total) = person_id
            total = total + 1

        End If

        If total = 0 Then
            Return 0
        End If

        ' Checking stops at the first person with care records, and ids of 0 or below are skipped.
        For v = 0 To total - 1

            If bac(v) > 0 Then

                OpenSE("SELECT * FROM [tbl_careplus_store_active_people] WHERE [person_id] =" & Trim(Str(bac(v))) & ";")

                ' The dialog runs with pass1 set to 2 for a whole family or 1 for one person. If
                ' pass1 is 22 after it closes, 0 is returned; any other value returns -1. pass1 is
                ' cleared in both cases.
                If MaxRowSE > -1 Then
                    Editor_CarePlus_Security.ShowDialog()
                    If pass1 = 22 Then
                        pass1 = 0
                        Return 0
                    End If
                    pass1 = 0
                    Return -1
                End If

            End If

        Next

        Return 0

    End Function

    ''' <summary>
    ''' Item whose Description holds the text passed in.
    ''' </summary>
    Public Class Family_ItemData1  ' <---- PERSONAL CLASS TO HOLD ONLY THE DISPLAYED TEXT FOR THE COMBO BOX

        Public list1 As String

        Public Description As String

        Public Sub New(ByVal NewItem As String, ByVal First_list As String)

            Description = NewItem

        End Sub

    End Class

End Module
