' Provides shared helpers for the sign-in/out screens. They gate areas by security level, check
' whether a pickup ID or PIN is already used in the online or offline parent tables, stamp times
' into local or cloud records, and fill department, class and date lists. They also close the
' filter windows, pick sign times, set or clear a webcam flag file, and load a photo scaled to fit
' its box. Most methods read data through the module-level query buffers (OpenSV/ViewSV/MaxRowSV,
' the SV2 and SV3 variants, and the SE editing set). Each result is read before the next query is
' opened through the same buffer, because later lookups read through the same MaxRowSV/ViewSV
' names.
Imports System.IO

Module Class_Common
    ''' <summary>
    ''' Returns 0 to allow entry and 1 to refuse after showing a message. Entry is allowed when
    ''' security_mode is 0 or when security_level(mq) is -1; any other level is refused. For
    ''' example, with security_mode=1 and security_level(mq)=0, the message is shown and 1 is
    ''' returned.
    ''' </summary>
    Public Function Class_Secure_Test(ByVal mq As Integer) As Integer

        'Class Secure Test
        '0=Normal Open and Edit Mode
        '1=No Edit Mode
        If security_mode = 0 Then
            Class_Secure_Test = 0
            Exit Function

        ElseIf security_level(mq) = -1 Then
            Class_Secure_Test = 0
            Exit Function
        End If
        Dim msg As String = "Unable to enter this area as your security level does not allow access." & vbCr & vbCr

        Dim msg2 As String = "Security access has been set-up by your computer administrator so that you are unable to Delete data attached to people within Class Room Manager."

        MsgBox(msg & msg2, MsgBoxStyle.Information, PC)
        Class_Secure_Test = 1
    End Function

    ''' <summary>
    ''' Checks whether the typed pickup ID already belongs to someone, first in the online table and
    ''' then in the offline table, and reports only the first owner found. With mode 1 the adult's
    ''' own row is excluded from the online search only, and with mode 2 from the offline search
    ''' only. For example, mode=1 with adult_id=12 skips adult 12 online but would still report
    ''' adult 12's own offline row.
    ''' </summary>
    Public Sub Test_Pickup_ID(ByVal adult_id As Integer, ByVal Pickup_ID_In As TextBox, ByVal mode As Integer)

        If Len(Trim(Pickup_ID_In.Text)) = 0 Then
            MsgBox("Please enter a Pickup ID to check first", MsgBoxStyle.Information, PC)
            Exit Sub
        End If


        ' A zero id only warns and the check still runs; the exclusion clause then reads "<> 0".
        If adult_id = 0 Then
            MsgBox("This Pickup person is yet to be created", MsgBoxStyle.Information, PC)
        End If

        ' Doubles any embedded double quote so the ID can sit inside the double-quoted SQL
        ' literal, e.g. ab"c becomes ab""c.
        Dim ID As String = Replace(Trim(Pickup_ID_In.Text), """", """""")

        ' i is fixed at 0 and j stays at its default 0, so every lookup below reads the first row
        ' of its result.
        Const i As Integer = 0
        Dim j As Integer

        Dim Family_forename As String
        Dim Family_surname As String

        Try

            Family_forename = ""
            Family_surname = ""

            If mode = 1 Then

                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Online] Where [Pickup_id] =""" & ID & """ AND [Adult_ID] <> " & adult_id & ";")
            Else
                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Online] Where [Pickup_id] =""" & ID & """;")
            End If


            ' MaxRowSV is the last row index, so -1 means no match. The first match's Adult_Id
            ' replaces the local adult_id (ByVal, so the caller's value is untouched) to look up
            ' the owner's name.
            If MaxRowSV > -1 Then
                adult_id = CInt(ViewSV("Adult_Id", 0))
                OpenSV("SELECT * FROM [Qry_Sign_Find_Online_Pickup_Surname_Id] Where [Adult_Id]=" & adult_id & ";")

                If MaxRowSV > -1 Then
                    Family_forename = ViewSV("Name", i)
                    Family_surname = ViewSV("Surname", i)
                End If

                ' If the name query finds nothing, the names stay empty but the ID is still
                ' reported as in use.
                MsgBox("This Pickup ID is currently being used by " & Family_forename & " " & Family_surname, MsgBoxStyle.Critical, PC)
                Exit Sub

            End If

            If mode = 2 Then
                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Pickup_id] =""" & ID & """ AND [Adult_ID] <> " & adult_id & ";")

            Else
                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Pickup_id] =""" & ID & """;")
            End If

            ' The offline table carries Given and Surname itself, so no second query is needed
            ' here.
            If MaxRowSV > -1 Then
                Family_forename = ViewSV("Given", j)
                Family_surname = ViewSV("Surname", j)
                MsgBox("This Pickup ID is currently being used by " & Family_forename & " " & Family_surname, MsgBoxStyle.Critical, PC)
                Exit Sub
            End If

            MsgBox("This Pickup ID is NOT being used by anyone.", MsgBoxStyle.Information, PC)
        Catch ex As Exception
            Dim ad As String = ""
            err("Check Pickup ID", ex, ad, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Same two-table check as Test_Pickup_ID but on the PIN column, taking the text directly. Trim
    ''' is used only for the emptiness test, so a PIN with surrounding spaces is searched as typed.
    ''' </summary>
    Public Sub Test_Pickup_PIN(ByVal adult_id As Integer, ByVal ID As String, ByVal mode As Integer)


        If Len(Trim(ID)) = 0 Then
            MsgBox("Please enter a P.I.N. to check first", MsgBoxStyle.Information, PC)
            Exit Sub
        End If

        If adult_id = 0 Then
            MsgBox("This Pickup person is yet to be created", MsgBoxStyle.Information, PC)
        End If

        ' Doubles embedded quotes for the same SQL literal reason as the pickup ID check.
        ID = Replace(ID, """", """""")

        Const i As Integer = 0
        Dim j As Integer

        Dim Family_forename As String
        Dim Family_surname As String

        Try

            Family_forename = ""
            Family_surname = ""

            If mode = 1 Then
                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Online] Where [PIN] =""" & ID & """ AND [Adult_ID] <> " & adult_id & ";")
            Else
                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Online] Where [PIN] =""" & ID & """;")
            End If

            ' A match's Adult_Id is used to fetch the owner's name, as in the pickup ID check.
            If MaxRowSV > -1 Then
                adult_id = CInt(ViewSV("Adult_Id", 0))
                OpenSV("SELECT * FROM [Qry_Sign_Find_Online_Pickup_Surname_Id] Where [Adult_Id]=" & adult_id & ";")

                If MaxRowSV > -1 Then
                    Family_forename = ViewSV("Name", i)
                    Family_surname = ViewSV("Surname", i)
                End If

                MsgBox("This P.I.N. is currently being used by " & Family_forename & " " & Family_surname, MsgBoxStyle.Critical, PC)
                Exit Sub

            End If

            If mode = 2 Then
                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [PIN] =""" & ID & """ AND [Adult_ID] <> " & adult_id & ";")

            Else
                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [PIN] =""" & ID & """;")
            End If

            ' Offline rows supply the name directly from Given and Surname.
            If MaxRowSV > -1 Then
                Family_forename = ViewSV("Given", j)
                Family_surname = ViewSV("Surname", j)

                MsgBox("This P.I.N. is currently being used by " & Family_forename & " " & Family_surname, MsgBoxStyle.Critical, PC)
                Exit Sub

            End If

            MsgBox("This P.I.N. is NOT being used by anyone.", MsgBoxStyle.Information, PC)

        Catch ex As Exception
            Dim dummy As String = ""
            err("Check Pickup PIN", ex, dummy, 0)
        End Try
    End Sub

    ''' <summary>
    ''' When Cloud_Active is 0, writes Now into the SE buffer's Time_Stamp field and returns "".
    ''' Mode 1 uses RowDataSE; any other mode edits row 0 through EditSE. It does not call SaveSE,
    ''' so the caller must have the SE record open and save it. With the cloud active nothing is
    ''' written and the formatted stamp from Get_Cloud_Other_Date_Stamp is returned. Any exception
    ''' yields "".
    ''' </summary>
    Public Function Cloud_Class_Date_TimeStamp(ByVal mode As Integer) As String
        Try
            If Cloud_Active = 0 Then
                'Cloud Upload
                If mode = 1 Then
                    RowDataSE("Time_Stamp", Now)
                Else
                    EditSE("Time_Stamp", 0, Now)
                End If

            Else
                Return Get_Cloud_Other_Date_Stamp(Now)
            End If

            Return ""
        Catch
            Return ""
        End Try


    End Function

    ''' <summary>
    ''' Looks up one tbl_roll_date row by its id. If the row is found and Cloud_Active is 0, it is
    ''' stamped with Now and saved at once. If the row is found and the cloud is active, the cloud
    ''' stamp string is returned instead. A missing row or any exception returns "" with nothing
    ''' written.
    ''' </summary>
    Public Function Cloud_Class_Manager_TimeStamp(ByVal cnt As Integer) As String
        Try
            OpenSE("SELECT * FROM [tbl_roll_date] WHERE [roll_date_id] = " & cnt & ";")

            If MaxRowSE > -1 Then

                If Cloud_Active = 0 Then
                    'Complete the Cloud data
                    EditSE("Time_Stamp", 0, Now)
                    SaveSE()
                Else
                    Return Get_Cloud_Other_Date_Stamp(Now)
                End If

            End If
            Return ""
        Catch
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Joins the date parts with # and no zero padding, so a time of 9:05:07 ends in #9#5#7.
    ''' </summary>
    Public Function Convert_DateTime_For_Cloud_BK(ByVal dt1 As Date) As String
        Return dt1.Year & "#" & dt1.Month & "#" & dt1.Day & "#" & dt1.Hour & "#" & dt1.Minute & "#" & dt1.Second
    End Function

    ''' <summary>
    ''' Fills both list boxes with the same sign dates, each shown through Date_Short_Time and keyed
    ''' by Sign_date_id. Index 0 is the "All Departments" entry that Load_Department_and_Date_View
    ''' adds first, and it lists every date. Any other index keeps only dates that have a match for
    ''' that department in LRow2 (tried first) or LRow3. Because of the ElseIf, a date matching both
    ''' is added once.
    ''' </summary>
    Public Sub Load_Class_Date_Filter2(ByVal date_View As ComboBox, ByVal old_Record As ListBox, ByVal new_Record As ListBox)

        Dim displayval As String
        Dim valueval As Integer
        Dim i As Integer
        Dim dept As Integer
        Dim cnt As Integer
        Dim j As Integer

        ' With nothing selected, the lists keep their current contents, since the clearing happens
        ' below this check.
        If date_View.SelectedIndex = -1 Then Exit Sub
        If date_View.SelectedIndex <= -1 Then Exit Sub

        old_Record.Items.Clear()
        new_Record.Items.Clear()
        If date_View.SelectedIndex = 0 Then

            OpenSV("Qry_Sign_Load_Dates")

            For i = 0 To MaxRowSV
                displayval = Date_Short_Time(ViewSV("Sign_date", i))
                valueval = CInt(ViewSV("Sign_date_id", i))
                ListBuild(old_Record, displayval, valueval)
                ListBuild(new_Record, displayval, valueval)

            Next i

        Else
            ' The department id comes from ComboItemD for the current combo selection. SV2 and SV3
            ' are opened before the loop so the LRow2/LRow3 lookups can run per date.
            dept = CInt(ComboItemD(date_View, -1)) 'To Load Date Combo
            OpenSV("Qry_Sign_Load_Dates")  'Main Date Check
            OpenSV2("Qry_Sign_Online_Date_Filter")
            OpenSV3("Qry_Sign_Offline_Date_Filter")

            cnt = ViewSV("Sign_date_id", j)

            For j = 0 To MaxRowSV
                cnt = CInt(ViewSV("Sign_date_id", j))
                ' Str() adds a leading space to non-negative numbers (Str(5) is " 5"), which still
                ' forms a valid numeric filter such as "Department_id= 5".
                If DataRow_Retrieve_Data.LRow2("Department_id=" & Str(dept) & " AND Sign_date_id=" & Str(cnt)).length > 0 Then
                    displayval = Date_Short_Time(ViewSV("Sign_date", j))
                    valueval = CInt(ViewSV("Sign_date_id", j))
                    ListBuild(old_Record, displayval, valueval)
                    ListBuild(new_Record, displayval, valueval)
                ElseIf DataRow_Retrieve_Data.LRow3("Department_id=" & Str(dept) & " AND Sign_date_id=" & Str(cnt)).length > 0 Then
                    displayval = Date_Short_Time(ViewSV("Sign_date", j))
                    valueval = CInt(ViewSV("Sign_date_id", j))
                    ListBuild(old_Record, displayval, valueval)
                    ListBuild(new_Record, displayval, valueval)
                End If

            Next j

        End If

    End Sub

    ''' <summary>
    ''' Single-list version of Load_Class_Date_Filter2 with the same index-0 rule and the same
    ''' LRow2-then-LRow3 test. The Sign_date_id is passed to ListBuild as read, without CInt.
    ''' </summary>
    Public Sub Load_Class_Date_Filter(ByVal date_View As ComboBox, ByVal old_Record As ListBox)

        Dim displayval As String
        Dim i As Integer
        Dim dept As Integer
        Dim cnt As Integer
        Dim j As Integer


        If date_View.SelectedIndex = -1 Then Exit Sub
        If date_View.SelectedIndex <= -1 Then Exit Sub

        old_Record.Items.Clear()
        If date_View.SelectedIndex = 0 Then

            OpenSV("Qry_Sign_Load_Dates")

            For i = 0 To MaxRowSV
                displayval = Date_Short_Time(ViewSV("Sign_date", i))
                ListBuild(old_Record, displayval, ViewSV("Sign_date_id", i))
            Next i

        Else
            dept = CInt(ComboItemD(date_View, -1)) 'To Load Date Combo
            OpenSV("Qry_Sign_Load_Dates")  'Main Date Check
            OpenSV2("Qry_Sign_Online_Date_Filter")
            OpenSV3("Qry_Sign_Offline_Date_Filter")

            cnt = ViewSV("Sign_date_id", j)

            For j = 0 To MaxRowSV
                cnt = CInt(ViewSV("Sign_date_id", j))
                ' A date is added when LRow2 matches; LRow3 is tried only if it does not, so each
                ' date appears at most once.
                If DataRow_Retrieve_Data.LRow2("Department_id=" & Str(dept) & " AND Sign_date_id=" & Str(cnt)).length > 0 Then
                    displayval = Date_Short_Time(ViewSV("Sign_date", j))
                    ListBuild(old_Record, displayval, ViewSV("Sign_date_id", j))
                ElseIf DataRow_Retrieve_Data.LRow3("Department_id=" & Str(dept) & " AND Sign_date_id=" & Str(cnt)).length > 0 Then
                    displayval = Date_Short_Time(ViewSV("Sign_date", j))
                    ListBuild(old_Record, displayval, ViewSV("Sign_date_id", j))
                End If

            Next j

        End If


    End Sub

    ''' <summary>
    ''' Date_View gets "All Departments" with value 1 as its first entry, which the date filter
    ''' methods treat as index 0. Department gets "All Departments" with -1 values, then each
    ''' department with its Admin_password as the extra value. Retrieve_Project_Position(9, ...)
    ''' then runs on the Department combo.
    ''' </summary>
    Public Sub Load_Department_and_Date_View(ByVal Department As ComboBox, ByVal Date_View As ComboBox)

        Department.Items.Clear()
        Date_View.Items.Clear()

        ComboBuild(Date_View, "All Departments", 1)
        comboBuild10(Department, "All Departments", -1, -1)

        OpenSV("Qry_Sign_Department_Load")

        For pq = 0 To MaxRowSV
            Dim displayval As String = ViewSV("Department", pq)
            Dim valueval As Integer = ViewSV("Department_id", pq)
            comboBuild10(Department, displayval, valueval, ViewSV("Admin_password", pq))
            ComboBuild(Date_View, displayval, valueval)
        Next pq
        If Department.Items.Count > 0 Then
            Retrieve_Project_Position(9, Department)
        End If

    End Sub

    ''' <summary>
    ''' Department-only version of Load_Department_and_Date_View, building the same entries in the
    ''' same order.
    ''' </summary>
    Public Sub load_Department(ByVal Department As ComboBox)

        Department.Items.Clear()
        comboBuild10(Department, "All Departments", -1, -1)

        OpenSV("Qry_Sign_Department_Load")

        For pq = 0 To MaxRowSV
            comboBuild10(Department, ViewSV("Department", pq), ViewSV("Department_id", pq), ViewSV("Admin_password", pq))
        Next pq

        If Department.Items.Count > 0 Then
            Retrieve_Project_Position(9, Department)
        End If

    End Sub

    ''' <summary>
    ''' A Sign_Department_Id above -1 loads that department's classes. Otherwise every department's
    ''' classes are loaded in department order. The inner query goes through SV2 so the department
    ''' list held in SV stays readable while the outer loop runs. All_Class, when supplied, is
    ''' checked.
    ''' </summary>
    Public Sub load_Department_Class(ByVal Class_Active As ListBox, Optional All_Class As CheckBox = Nothing)

        Dim pq As Integer
        Dim z_Depart As Integer
        Dim z As Integer

        Class_Active.Items.Clear()
        If All_Class IsNot Nothing Then All_Class.Checked = True

        If Sign_Department_Id > -1 Then
            OpenSV("SELECT * FROM [qry_Sign_Class_load] WHERE [Department_id]=" & Sign_Department_Id & ";")
            For i = 0 To MaxRowSV
                ListBuild(Class_Active, ViewSV("Class_G", i), ViewSV("Class_id", i))
            Next i
        Else
            OpenSV("Qry_Sign_Department_Load")
            For z = 0 To MaxRowSV
                z_Depart = ViewSV("Department_id", z)

                OpenSV2("SELECT * FROM [qry_Sign_Class_load] WHERE [Department_id]=" & z_Depart & ";")
                For pq = 0 To MaxRowSV2
                    ListBuild(Class_Active, ViewSV2("Class_G", pq), ViewSV2("Class_id", pq))
                Next pq
            Next z
        End If


    End Sub

    ''' <summary>
    ''' Same loading rule as load_Department_Class, but each class is added to both list boxes, and
    ''' there is no check box.
    ''' </summary>
    Public Sub load_Department_Class2(ByVal Class_Active As ListBox, ByVal Class_List As ListBox)

        Dim pq As Integer
        Dim z_Depart As Integer
        Dim z As Integer

        Class_Active.Items.Clear()
        Class_List.Items.Clear()
        If Sign_Department_Id > -1 Then
            OpenSV("SELECT * FROM [qry_Sign_Class_load] WHERE [Department_id]=" & Sign_Department_Id & ";")
            For i = 0 To MaxRowSV
                ListBuild(Class_Active, ViewSV("Class_G", i), ViewSV("Class_id", i))
                ListBuild(Class_List, ViewSV("Class_G", i), ViewSV("Class_id", i))
            Next i
        Else
            OpenSV("Qry_Sign_Department_Load")
            For z = 0 To MaxRowSV
                z_Depart = ViewSV("Department_id", z)

                OpenSV2("SELECT * FROM [qry_Sign_Class_load] WHERE [Department_id]=" & z_Depart & ";")
                For pq = 0 To MaxRowSV2
                    ListBuild(Class_Active, ViewSV2("Class_G", pq), ViewSV2("Class_id", pq))
                    ListBuild(Class_List, ViewSV2("Class_G", pq), ViewSV2("Class_id", pq))
                Next pq
            Next z
        End If

    End Sub

    ''' <summary>
    ''' Clears the three filter-active flags and disposes each filter window whose matching on flag
    ''' is -1; the on flags themselves are not reset here. On Error Resume Next lets a failed
    ''' Dispose continue to the remaining windows.
    ''' </summary>
    Public Sub Closedown_Teachers_Window()
        On Error Resume Next
        Format_Filter_Active = 0
        Format_Filter_Tagging_Active = 0
        Format_Filter_More_Active = 0
        If Format_data_on = -1 Then
            Format_Filters_Data.Dispose()
        End If
        If Format_more_on = -1 Then
            Format_Filters_More.Dispose()
        End If
        If Format_filters_on = -1 Then
            Format_Filters.Dispose()
        End If
        If Format_tagging_on = -1 Then
            Format_Filters_Tagging.Dispose()
        End If


    End Sub

    ''' <summary>
    ''' A typ of 1 means sign-in and any other value means sign-out. When the matching fixed flag is
    ''' -1, the fixed time string is returned unchanged. Otherwise the current time is returned in
    ''' "h:mm tt" form, e.g. "2:05 PM".
    ''' </summary>
    Public Function Sign_In_out_Find_Time(ByVal typ As Integer, ByVal Option_Fixed_In_Time As String, ByVal Option_Fixed_Out_Time As String, ByVal Option_Fixed_In As Integer, ByVal Option_Fixed_Out As Integer) As String
        If typ = 1 Then
            If Option_Fixed_In = -1 Then
                Return Option_Fixed_In_Time
            Else
                Return Date.Now.ToString("h:mm tt")
            End If
        Else
            If Option_Fixed_Out = -1 Then
                Return Option_Fixed_Out_Time
            Else
                Return Date.Now.ToString("h:mm tt")
            End If
        End If

    End Function

    ''' <summary>
    ''' Deleting the flag file clears webcam mode; Save_Image_WebCam_Active creates it. The file
    ''' name is appended directly, so local_setting_path must already end with a separator.
    ''' </summary>
    Public Sub Save_Image_Editor_Active()

        On Error Resume Next

        If (File.Exists(local_setting_path & "Change_Image_Webcam.dat")) Then
            File.Delete(local_setting_path & "Change_Image_Webcam.dat")
        End If

    End Sub

    Public Sub Save_Image_WebCam_Active()

        Dim oFile As StreamWriter

        On Error Resume Next

        ' An existing file is left alone, so the time written is that of the first activation.
        If (File.Exists(local_setting_path & "Change_Image_Webcam.dat")) = False Then

            oFile = New StreamWriter(local_setting_path & "Change_Image_Webcam.dat")
            oFile.WriteLine(Now)
            oFile.Close()
            oFile.Dispose()

        End If

    End Sub

    'Display Photo
    Public Sub load_Link_preview_Image(ByVal PictureBox1 As PictureBox, ByVal fl As String, Optional ByVal Greyscale As Integer = 0)

        'display the image
        Dim fs As FileStream = Nothing
        ' Loads the file into the box scaled by one factor so the aspect ratio is kept. The image
        ' is shrunk to fit the height first, then shrunk again if it is still too wide, and it is
        ' never enlarged. For a 200x100 box, a 400x400 image gets 0.25 and becomes 100x100; a
        ' 1000x50 image keeps 1 for height, then gets 0.2 for width and becomes 200x10.
        Try
            fs = New FileStream(fl, FileMode.Open, FileAccess.Read)


            PictureBox1.SizeMode = PictureBoxSizeMode.Normal

            Dim pic_Height As Integer = PictureBox1.Height
            Dim pic_width As Integer = PictureBox1.Width

            Dim Im_Height, Im_width As Integer
            Dim bmPhoto As Drawing.Image
            bmPhoto = Drawing.Image.FromStream(fs)


            Im_Height = bmPhoto.Height
            Im_width = bmPhoto.Width

            'Avoid distortion
            Dim sizingFactor As Single = 1

            'get sizing factor
            If Im_Height > pic_Height Then

                'shorten factor
                sizingFactor = CSng(pic_Height / Im_Height)

            End If
            'if new width will be still too wide, adjust again
            If (Im_width * sizingFactor > pic_width) Then
                sizingFactor = CSng(pic_width / Im_width)
            End If

            PictureBox1.Image = bmPhoto

            ' The copy lets bmPhoto be disposed afterwards, while the box shows the independent
            ' scaled bitmap.
            Dim MyImage As Bitmap = New Bitmap(PictureBox1.Image)
            Dim TheImage As Bitmap = New Bitmap(CInt(MyImage.Width * sizingFactor), CInt(MyImage.Height * sizingFactor))


            'Param1=Source Image object
            'Param2=Cordinate of upper left corner of destination rectangle to draw to
            'Param3 = Cordinate of upper left corner of destination rectangle to draw to
            'Param4 = width of destination rectangle.
            'Param5 = height of destination rectangle.
            Using g As Graphics = Graphics.FromImage(TheImage)
                g.DrawImage(MyImage, 0, 0, TheImage.Width + 1, TheImage.Height + 1)
            End Using

            ' The box must point at TheImage before bmPhoto is disposed, or it would hold a
            ' disposed image.
            PictureBox1.Image = TheImage
            MyImage.Dispose()
            bmPhoto.Dispose()


            'Make black and white
            If Greyscale = -1 Then
                ' Greyscale works on the already scaled image now in the box.
                Make_GreyScale(PictureBox1)
            End If

            'Set the Picture Size back to Center
            PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage

            ' The stream stays open until after bmPhoto is disposed, since an image made by
            ' Image.FromStream needs its stream while in use. The Finally block also closes it on
            ' the error path.
            fs.Close()
        Catch ex As Exception
            err("Sign_in_Out Image preview load", ex, "", 0)
        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the box image with a grey copy. Each pixel becomes the integer average of R, G and
    ''' B, e.g. (200,100,51) gives 351\3 = 117. Color.FromArgb with three values makes every pixel
    ''' fully opaque.
    ''' </summary>
    Public Sub Make_GreyScale(ByVal PictureBox1 As PictureBox)

        Dim ColR As Integer
        Dim ColG As Integer
        Dim ColB As Integer
        Dim ColC As Integer
        Dim i As Integer
        Dim j As Integer

        Dim Mybit As New Bitmap(PictureBox1.Image)

        For i = 0 To Mybit.Width - 1
            For j = 0 To Mybit.Height - 1
                ColR = Mybit.GetPixel(i, j).R
                ColG = Mybit.GetPixel(i, j).G
                ColB = Mybit.GetPixel(i, j).B
                ColC = (ColR + ColG + ColB) \ 3
                Mybit.SetPixel(i, j, Color.FromArgb(ColC, ColC, ColC))
            Next
        Next

        PictureBox1.Image = Mybit


    End Sub

End Module
