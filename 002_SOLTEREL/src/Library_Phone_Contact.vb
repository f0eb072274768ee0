''' <summary>
''' A form that lists phone numbers for the person whose id is in Pass1, showing the name from
''' PassA. On load it queries the personal details table and then the family query, adding each
''' non-empty number with a label saying where it came from. On closing, unless Pass3 is 89, it asks
''' whether to update the reserved records. Yes sets Pass1 to -1 and No sets Pass2 to 0.
''' </summary>
Public Class Library_Phone_Contact
    Private Sub Library_Phone_Contact_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A Pass3 of 89 skips the prompt, leaving Pass1 and Pass2 unchanged.
        If Pass3 <> 89 Then
            '+++++++++++++++++++++++++++++++++++++++++++
            '++ Ask the user if they wish to proceed. ++
            '+++++++++++++++++++++++++++++++++++++++++++
            If MsgBox("Do you wish to update the 'Reserved' records that you phoned " & PassA, vbQuestion + vbYesNo, Pc) = vbYes Then
                Pass1 = -1
            Else
                Pass2 = 0
            End If
        End If

        Me.Dispose()

    End Sub

    Public Sub New()
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '++ The following code deals with screen scaling changes ++
        '++ PART 1 code                                         ++
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '++ The following code deals with screen scaling changes ++
        '++ PART 2 code                                         ++
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Library_Phone_Contact_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim yy As String

        '++++++++++++++++++++++++++++++++++++
        '++ Find the details of the person ++
        '++++++++++++++++++++++++++++++++++++
        Name_Label.Text = PassA
        ' Pass1 is concatenated straight into the SQL, so it must hold a numeric id.
        OpenSV("SELECT * FROM [tbl_personal_details] WHERE [person_id] =" & Pass1 & ";")

        ' A MaxRowSV of -1 means no row matched. Only row 0 is read.
        If MaxRowSV > -1 Then
            yy = ViewSV("Mobile_phone", 0)
            ' Empty fields are skipped, so the list holds only numbers that exist.
            If Len(yy) > 0 Then
                Phone_Numbers.Items.Add(yy & " (Personal Mobile)")
            End If

            yy = ViewSV("business_phone", 0)
            If Len(yy) > 0 Then
                Phone_Numbers.Items.Add(yy & " (Business Phone)")
            End If
        End If

        '++++++++++++++++++++++++++++++++++
        '++ Find the details of Relatives ++
        '++++++++++++++++++++++++++++++++++
        OpenSV("SELECT * FROM [qry_library_on_hold_people_family_details] WHERE [person_id] =" & Pass1 & ";")
        ' Only the first family row is used. If two rows match, the second row's numbers never
        ' appear.
        If MaxRowSV > -1 Then
            yy = ViewSV("phone", 0)
            If Len(yy) > 0 Then
                Phone_Numbers.Items.Add(yy & " (Family Phone)")
            End If

            yy = ViewSV("family_mobile", 0)
            If Len(yy) > 0 Then
                Phone_Numbers.Items.Add(yy & " (Family Mobile)")
            End If
        End If

    End Sub

    Private Sub btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles btn_Close.Click
        ' Closing raises FormClosing, which runs the update prompt.
        Me.Close()
    End Sub
End Class
