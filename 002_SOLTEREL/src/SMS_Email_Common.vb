''' <summary>
''' Shared helpers that fill and preselect the SMS and email recipient combo boxes and show an
''' adult's portrait. The Option1 routines look up an adult's sign-up row by person_id. A stored
''' alternative address there overrides the combo. Otherwise they select the entry whose item fields
''' 1 and 2 match a saved contact option and person id. The Option2 routines rebuild the combo from
''' scratch for an offline adult, listing the visitor's own address before the student's parent
''' address and selecting the first. Each lookup calls OpenSV and then reads MaxRowSV and ViewSV
''' straight after it, so the order of these calls matters.
''' </summary>
Module SMS_Email_Common
    ''' <summary>
    ''' Returns False as soon as any listbox item's field 1 equals id, and True when none match,
    ''' including for an empty list. Callers can use it to avoid capturing the same id twice.
    ''' </summary>
    Public Function Confirm_not_Already_Captured(ByVal item_listbox As ListBox, ByVal id As Integer)
        For i01 = 0 To item_listbox.Items.Count - 1
            If ListitemD15(item_listbox, 1, i01) = id Then
                Return False
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Appends an entry for the student's parent mobile without clearing the combo, only when
    ''' student_mode is 2 and the number is non-empty; otherwise the combo is left untouched.
    ''' </summary>
    Public Sub Load_Student_File_Mobile_Detail(ByVal sms_options As ComboBox, ByVal student_mode As Integer, ByVal Surname As String, ByVal Given As String, ByVal Student_Parent_Mobile As String)
        If student_mode = 2 Then
            If Len(Student_Parent_Mobile) > 0 Then
                comboBuild12(sms_options, Given & " Mobile attached to their Student Properties (" & Student_Parent_Mobile & ")", 0, 0, Student_Parent_Mobile)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Email twin of the mobile loader: it appends only when student_mode is 2 and the address is
    ''' non-empty.
    ''' </summary>
    Public Sub Load_Student_File_Email_Detail(ByVal Email_options As ComboBox, ByVal student_mode As Integer, ByVal Surname As String, ByVal Given As String, ByVal Student_Parent_Email As String)
        If student_mode = 2 Then
            If Len(Student_Parent_Email) > 0 Then
                comboBuild12(Email_options, Given & " Email attached to their Student Properties (" & Student_Parent_Email & ")", 0, 0, Student_Parent_Email)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Presets the SMS controls for an adult: a stored alternative mobile disables the combo,
    ''' otherwise the saved contact choice is selected; with no sign-up row, a default is derived
    ''' from the adult's phone records.
    ''' </summary>
    Public Sub SMS_Find_Option1(ByVal Sms_Options As System.Windows.Forms.ComboBox, ByVal Mobile_Alternative As CheckBox, ByVal Alternative_Mobile As TextBox, ByVal Adult_mode As Integer, ByVal Adult_id As Integer, ByVal Adult_person_id As Integer, ByVal Family_id As Integer)
        Dim Student_contact_Mobile_Option As Integer
        Dim Student_contact_Mobile_Person_id As Integer
        Dim i01 As Integer
        Dim selected_index As Integer
        Dim index As Integer
        Dim default_sms As Integer
        Dim default_sms_recipt As Integer
        Dim default_sms_recipt_pt As Integer
        ' Adult_mode 1 or 2 reads the online parent sign-up table, while 3 and above read the
        ' teacher table; both are keyed on person_id.
        If Adult_mode < 3 Then
            OpenSV("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & Adult_person_id & ";")
        Else
            OpenSV("SELECT * FROM [tbl_Sign_Teacher] Where [person_id]=" & Adult_person_id & ";")
        End If
        If MaxRowSV > -1 Then
            Alternative_Mobile.Text = ViewSV("Alternative_Mobile", 0)
            ' A non-empty alternative mobile wins: the checkbox is ticked and the combo is
            ' disabled, so its selection is not used.
            If Len(Alternative_Mobile.Text) > 0 Then
                Mobile_Alternative.Checked = True
                Sms_Options.Enabled = False
            Else
                Sms_Options.Enabled = True
                Mobile_Alternative.Checked = False
                Student_contact_Mobile_Option = ViewSV("Contact_Mobile_Option", 0)
                Student_contact_Mobile_Person_id = ViewSV("Contact_Mobile_Person_ID", 0)
                'setup the default selection of the parents
                For i01 = 0 To Sms_Options.Items.Count - 1
                    ' A match needs item field 1 to equal the saved option and field 2 to equal
                    ' the saved person id; with no match, SelectedIndex keeps whatever it already
                    ' had.
                    If ComboItemD12(Sms_Options, 1, i01) = Student_contact_Mobile_Option Then
                        If ComboItemD12(Sms_Options, 2, i01) = Student_contact_Mobile_Person_id Then
                            Sms_Options.SelectedIndex = i01
                            Exit For
                        End If
                    End If
                Next
            End If
        Else
            ' No sign-up row was found, so the menu group query is used to choose a default
            ' instead.
            OpenSV("SELECT * FROM [Qry_Sms_Main_Menu_Group] Where [person_id]=" & Adult_person_id & ";")
            If MaxRowSV > -1 Then
                'This person does not have a alternative mobile
                If Len(ViewSV("Mobile_Phone", index)) > 0 Then
                    default_sms = 3
                    default_sms_recipt = Adult_person_id
                Else
                    If Len(ViewSV("Family_Mobile", index)) > 0 Then
                        default_sms = 1
                        default_sms_recipt = 0
                    End If
                End If
            End If
            'now find the location of where in the list of parents.
            For i01 = 0 To Sms_Options.Items.Count - 1
                ' Example: with a personal mobile for person 57, the first item whose fields are 3
                ' and 57 is selected; with no phones at all, the first item with 0 and 0 would be
                ' chosen.
                If ComboItemD12(Sms_Options, 1, i01) = default_sms Then
                    If ComboItemD12(Sms_Options, 2, i01) = default_sms_recipt Then
                        Sms_Options.SelectedIndex = i01
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Email counterpart of SMS_Find_Option1, with the same table choice and precedence, reading
    ''' Alternative_Email, Contact_Email_Option and Contact_Email_Person_ID.
    ''' </summary>
    Public Sub Email_Find_Option1(ByVal Email_Options As System.Windows.Forms.ComboBox, ByVal Email_Alternative As CheckBox, ByVal Alternative_Email As TextBox, ByVal Adult_mode As Integer, ByVal Adult_id As Integer, ByVal Adult_person_id As Integer, ByVal Family_id As Integer)
        Dim Student_contact_Email_Option As Integer
        Dim Student_contact_Email_Person_id As Integer
        Dim i01 As Integer
        Dim selected_index As Integer
        Dim index As Integer
        Dim default_Email As Integer
        Dim default_Email_recipt As Integer
        Dim default_Email_recipt_pt As Integer
        If Adult_mode < 3 Then
            OpenSV("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & Adult_person_id & ";")
        Else
            OpenSV("SELECT * FROM [tbl_Sign_Teacher] Where [person_id]=" & Adult_person_id & ";")
        End If
        If MaxRowSV > -1 Then
            Alternative_Email.Text = ViewSV("Alternative_Email", 0)
            If Len(Alternative_Email.Text) > 0 Then
                Email_Alternative.Checked = True
                Email_Options.Enabled = False
            Else
                Email_Options.Enabled = True
                Email_Alternative.Checked = False
                Student_contact_Email_Option = ViewSV("Contact_Email_Option", 0)
                Student_contact_Email_Person_id = ViewSV("Contact_Email_Person_ID", 0)
                'setup the default selection of the parents
                For i01 = 0 To Email_Options.Items.Count - 1
                    If ComboItemD12(Email_Options, 1, i01) = Student_contact_Email_Option Then
                        If ComboItemD12(Email_Options, 2, i01) = Student_contact_Email_Person_id Then
                            Email_Options.SelectedIndex = i01
                            Exit For
                        End If
                    End If
                Next
            End If
        Else
            OpenSV("SELECT * FROM [Qry_Email_Main_Menu_Group] Where [person_id]=" & Adult_person_id & ";")
            If MaxRowSV > -1 Then
                'This person does not have a alternative email
                If Len(ViewSV("Personal_email", index)) > 0 Then
                    default_Email = 3
                    default_Email_recipt = Adult_person_id
                Else
                    If Len(ViewSV("Family_email", index)) > 0 Then
                        default_Email = 1
                        default_Email_recipt = 0
                    End If
                End If
            End If
            'now find the location of where in the list of parents.
            For i01 = 0 To Email_Options.Items.Count - 1
                If ComboItemD12(Email_Options, 1, i01) = default_Email Then
                    If ComboItemD12(Email_Options, 2, i01) = default_Email_recipt Then
                        Email_Options.SelectedIndex = i01
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the email combo for an offline adult keyed on Adult_id; clearing it first stops
    ''' repeated calls from piling up entries.
    ''' </summary>
    Public Sub Email_Find_Option2(ByVal Adult_id As Integer, ByVal Student_id As Integer, ByVal Student_Parent_Email As String, ByVal Given As String, ByVal email_options As ComboBox, ByVal Mobile_Alternative As CheckBox, ByVal Alternative_Mobile As TextBox)
        Dim alternative_Email As String
        email_options.Items.Clear()
        email_options.Enabled = True
        OpenSV("SELECT * FROM [tbl_Sign_Parent_Offline] Where [Adult_id]=" & Adult_id & ";")
        If MaxRowSV > -1 Then
            alternative_Email = ViewSV("Email", 0)
            If Len(alternative_Email) > 0 Then
                ' The visitor address is added before the student's, so it becomes the default
                ' when both exist.
                comboBuild12(email_options, "Visitor Pickups Email Address (" & alternative_Email & ")", 0, 0, alternative_Email)
            End If
        End If
        If Len(Student_Parent_Email) > 0 Then
            comboBuild12(email_options, Given & " Email attached to their Student Properties (" & Student_Parent_Email & ")", 0, 0, Student_Parent_Email)
        End If
        'default
        If email_options.Items.Count > 0 Then
            ' Index 0 is selected only when something was added; an empty combo is left with no
            ' selection.
            email_options.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Same build as Email_Find_Option2, using the offline Mobile column and the student's parent
    ''' mobile.
    ''' </summary>
    Public Sub SMS_Find_Option2(ByVal Adult_id As Integer, ByVal Student_id As Integer, ByVal given As String, ByVal Student_Parent_Mobile As String, ByVal sms_options As ComboBox, ByVal Mobile_Alternative As CheckBox, ByVal Alternative_Mobile As TextBox)
        Dim offline_mobile As String
        sms_options.Items.Clear()
        sms_options.Enabled = True
        OpenSV("SELECT * FROM [tbl_Sign_Parent_Offline] Where [Adult_id]=" & Adult_id & ";")
        If MaxRowSV > -1 Then
            offline_mobile = ViewSV("Mobile", 0)
            If Len(offline_mobile) > 0 Then
                comboBuild12(sms_options, "Visitor Pickups Mobile (" & offline_mobile & ")", 0, 0, offline_mobile)
            End If
        End If
        If Len(Student_Parent_Mobile) > 0 Then
            comboBuild12(sms_options, given & " Mobile attached to their Student Properties (" & Student_Parent_Mobile & ")", 0, 0, Student_Parent_Mobile)
        End If
        'default
        If sms_options.Items.Count > 0 Then
            sms_options.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Adult_mode 1 looks for Portrait_Path plus the person id, so id 42 gives "42.jpg"; any other
    ''' mode uses "SnP_" plus adult_id, such as "SnP_7.jpg". A missing file hides the picture box.
    ''' </summary>
    Public Sub SMS_Email_Load_Image(ByVal Adult_mode As Integer, ByVal Adult_Person_id As Integer, ByVal adult_id As Integer, ByVal Preview_image As PictureBox)
        Try
            Dim filename As String
            If Adult_mode = 1 Then
                filename = Portrait_Path & Adult_Person_id & ".jpg"
                If IO.File.Exists(filename) Then
                    load_Link_preview_Image(Preview_image, filename, 0)
                    Preview_image.Visible = True
                Else
                    Preview_image.Visible = False
                End If
            Else
                filename = Portrait_Path & "SnP_" & adult_id & ".jpg"
                If IO.File.Exists(filename) Then
                    load_Link_preview_Image(Preview_image, filename, 0)
                    Preview_image.Visible = True
                Else
                    Preview_image.Visible = False
                End If
            End If
        Catch ex As Exception
            Dim str As String
            str = ""
            ' Any exception, such as a failed image load, goes to err with an empty extra string
            ' instead of being raised, and the box's visibility stays as it was.
            Call err("Sms Email load image", ex, str, 0)
        End Try
    End Sub
End Module
