' Lets the user register the cloud host edition by entering a key that is checked against keys
' derived from the permanent key stored in Church_Serial.dat. On load the form counts the lines of
' Cloud_Users.dat into Total_users and shows the current key and licence size. The apply handler
' later uses that count to refuse a licence level smaller than the existing user list. A fixed
' temporary key takes a separate path, setup_temp_key, which writes an expiry day number to the
' startup table and SMS_Process.dat. Both successful paths write the key to Cloud_Host_Key.dat and
' update the shared registration_key and edition_mode globals.
Imports System.IO

Public Class Activate_Registration
    ''' <summary>
    ''' Number of lines in Cloud_Users.dat, set in Load and read by btn_apply_Click; every line
    ''' counts, blank ones included.
    ''' </summary>
    Dim Total_users As Integer

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
    Private Sub Activate_Registration_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Public Sub New()
        ' Common_Scaling is called once before and once after InitializeComponent, so designer
        ' controls are created between the two scaling calls.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Activate_Registration_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' Reset before counting; if reading throws, the empty Catch keeps whatever count was
            ' reached.
            Total_users = 0
            If File.Exists(local_setting_path + "Cloud_Users.dat") Then
                Dim s3 As New StreamReader(local_setting_path + "Cloud_Users.dat")
                While s3.Peek <> -1
                    Dim Line1 As String
                    Line1 = Trim(s3.ReadLine)
                    Total_users = Total_users + 1
                End While
                s3.Close()
                s3.Dispose()
            End If
        Catch ex As Exception

        End Try
        Key.Text = registration_key
        ' The permanent key label stays hidden unless Permanent_Church_Key is non-empty.
        If Len(Permanent_Church_Key) > 0 Then
            p_key.Text = "SOLTEREL Permanent Registration Key = " + Permanent_Church_Key
            p_key.Visible = True
        End If


        If Len(registration_key) > 0 Then
            ' 99999 is the value btn_apply_Click assigns for the highest licence level, shown here
            ' as unlimited.
            If Registered_Number = 99999 Then
                User_Label.Text = "Current License Allows for Unlimited Computers"
                User_Label.Visible = True
            Else
                User_Label.Text = "Current License Allows for " & Registered_Number & " Computers"
                User_Label.Visible = True
            End If
        End If

        If Reseller_Mode = 2 Then 'host mode on
            Label3.Text = "To purchase a Registration Key for Cloud you must first have a fully registered version of Pastoral Care 14 installed with its permanent registration key. Purchasing a Registration Key for Cloud is done via the Dorranor web site."
        End If

    End Sub

    Private Sub btn_apply_Click(sender As Object, e As EventArgs) Handles btn_apply.Click

        Try
            Dim Results As String = ""
            Dim key_entered As String

            Dim pc_permanent_key As String
            Dim multiplier As Integer
            Dim Key_total As Integer
            Dim temp_total, Rep As String

            ' Trimmed and upper-cased so it can be compared directly with the generated
            ' candidates, which contain only digits and capitals.
            key_entered = UCase(Trim(Key.Text))

            If Len(key_entered) = 0 Then
                MsgBox("Please enter your Pastoral Care Host key before continuing", vbInformation, Pc)
                Exit Sub
            End If

            ' The key must be the fourth line of the file; the first three lines are read only to
            ' skip them.
            If File.Exists(PC_local_Settings_path & "Church_Serial.dat") Then
                Dim s3 As New StreamReader(PC_local_Settings_path & "Church_Serial.dat")
                Dim Line1, Line2 As String
                Line1 = Trim(s3.ReadLine)
                Line2 = Trim(s3.ReadLine)
                Dim Line0 As String
                Line0 = Trim(s3.ReadLine)

                pc_permanent_key = Trim(s3.ReadLine)
                s3.Close()
                s3.Dispose()
            Else
                MsgBox("Unable to register Pastoral Care Host as you need to register Pastoral Care first", vbInformation, Pc)
                Exit Sub
            End If
            ' A file with fewer than four lines leaves pc_permanent_key empty after Trim, which
            ' lands here as corrupt.
            If Len(Trim(pc_permanent_key)) = 0 Then
                MsgBox("Unable to Register Pastoral Care Host as your permanent key for Pastoral Care is corrupt", vbInformation, Pc)
                Exit Sub
            End If
            ' Checked only after Church_Serial.dat has been validated, so the fixed temporary key
            ' still needs a registered permanent key.
            If Trim(UCase(key_entered)) = "Y8RWZK6WP" Then 'setup temporary 14 day license key
                setup_temp_key(key_entered)
                Me.Close()
                Exit Sub
            End If

            ' Each pass builds one candidate key; pass 1, 2 and 3 use multipliers 12, 14 and 16
            ' and map to licence levels 2, 3 and 99999.
            For Times As Integer = 1 To 3
                If Times = 1 Then
                    multiplier = 12
                End If
                If Times = 2 Then
                    multiplier = 14
                End If
                If Times = 3 Then
                    multiplier = 16
                End If


                'calculate key from pc_permanent key

                Key_total = 0
                For i As Integer = 1 To Len(pc_permanent_key)
                    ' Weighted sum of character codes, where each character is weighted by its
                    ' position times the multiplier. For "AB" with multiplier 12 this gives
                    ' 65*1*12 + 66*2*12 = 780 + 1584 = 2364.
                    Key_total = Key_total + (Asc(Mid(UCase(pc_permanent_key), i, 1)) * (i * multiplier))
                Next
                ' Str puts a leading space before a positive number, and Trim removes it so only
                ' digits remain.
                temp_total = Trim(Str(Key_total))

                Results = ""
                ' Digits are emitted last to first, and each is followed by a letter tied to its
                ' original position 1 to 7. "2364" becomes 4W6K3A2E, and a total with a 0 digit
                ' has it replaced by 7. Positions above 7 get no letter.
                For i As Integer = Len(temp_total) To 1 Step -1
                    Rep = Mid(temp_total, i, 1)
                    If Rep = "0" Then
                        Rep = "7"
                    End If
                    Results = Results & Rep
                    If i = 1 Then
                        Results = Results & "E"
                    End If
                    If i = 2 Then
                        Results = Results & "A"
                    End If
                    If i = 3 Then
                        Results = Results & "K"
                    End If
                    If i = 4 Then
                        Results = Results & "W"
                    End If
                    If i = 5 Then
                        Results = Results & "Y"
                    End If
                    If i = 6 Then
                        Results = Results & "X"
                    End If
                    If i = 7 Then
                        Results = Results & "P"
                    End If
                Next

                'compare calculated key with entered key

                If key_entered = Results Then
                    Select Case Times
                        Case 1 : Registered_Number = 2
                        Case 2 : Registered_Number = 3
                        Case 3 : Registered_Number = 99999
                    End Select

                    ' An equal count is allowed; only more users than the level permits blocks
                    ' registration, and in that case nothing is written.
                    If Total_users > Registered_Number Then
                        MsgBox("Unable to register the Cloud Host program." & Carriage_R_D & "Currently you have " & Total_users & " users permitted to use Cloud but the Cloud Host level you have purchased does not permit having this amount of users." & Carriage_R_D & "The solution is to press the Users button in the toolbar then remove users so that you only have the total amount of users that you are permitted for the Cloud level you have purchased or you can purchase a Cloud level that can handle the amount of users you want on the Cloud network." & Carriage_R_D & "Until this issue is resolved this edition of Cloud is not registered.", vbInformation, Pc)
                        Exit Sub
                    End If
                    'Write Registration Key
                    Dim s5 As New StreamWriter(PC_local_Settings_path & "Cloud_Host_Key.dat") ' This is an unencrypted file to hold the activation key
                    ' Write, not WriteLine, so the file holds the key with no line ending.
                    s5.Write(Trim(key_entered))
                    s5.Close()
                    s5.Dispose()
                    edition_mode = 0
                    registration_key = Trim(key_entered)
                    MsgBox("Success! Pastoral Care Cloud Host is now fully Registered." & Carriage_R_D & "Restart the program to Apply the new registration." & Carriage_R_D & "Please store this key in a safe place so that you can re register Pastoral Care Host if required in the future.", vbInformation, Pc)
                    Me.Close()
                    Exit Sub
                End If


            Next


            ' Reached only when no candidate matched; Results still holds the multiplier-16
            ' candidate from the last pass.
            If Results = pc_permanent_key Then
                MsgBox("You have entered the key used to register Pastoral Care, this key will not register Pastoral Care Host. To purchase a Pastoral Care Host key go to the Pastoral Care web site", vbInformation, Pc)
            Else
                MsgBox("This is NOT the correct key entered to register the Pastoral Care Host program." & Carriage_R_D & "To purchase a key please go to the Pastoral Care web site", vbInformation, Pc)
            End If


        Catch ex As Exception
            Dim proc As String = ""
            ' Any exception in the apply path is passed to err with an empty procedure string and
            ' 0.
            err("Create Registration", ex, proc, 0)
        End Try


    End Sub

    Private Sub Activate_Registration_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Focus goes to the key box when no key is loaded, otherwise to Close.
        If Len(Key.Text) = 0 Then
            Key.Focus()
        Else
            btn_Close.Focus()
        End If
    End Sub
    Public Sub setup_temp_key(key_d As String)
        'setup temporary 14 day license key
        Try
            DB_Global_Edit_Single.OpenGSE("Tbl_Startup")
            ' A flag value of 1 in Spare2_integer marks that the temporary key was already
            ' applied, so a second attempt changes nothing.
            If DB_Global_View_Single.ViewGSV("Spare2_integer", 0) = 1 Then
                MsgBox("This program has already been set up with its temporary key, no need to enter the key again.", vbInformation, Pc)
                Exit Sub
            End If

            Dim ts_day As Object = Now.Day

            ' Rebuilding the date from year, month and day drops the time of day, so ToOADate
            ' yields a whole OLE Automation day number that CInt keeps exactly.
            Dim to_date As Integer = CInt(DateSerial(Year(Now), Month(Now), ts_day).ToOADate)


            ' Expiry is a day number, so adding the period gives the last day as a count of days,
            ' not a date string.
            Dim permanent_date As Integer = to_date + Temp_Key_Days_Period 'how many days the temporary key last
            ' Str adds a leading space for positive numbers, so the stored strings start with a
            ' space.
            Dim p_d As String = Str(permanent_date) 'Store Permanent Date in Spare1_string
            Dim t_d As String = Str(to_date) 'Store todays date in Spare2_string
            DB_Global_Edit_Single.EditGSE("Spare1_string", 0, p_d)
            DB_Global_Edit_Single.EditGSE("Spare2_string", 0, t_d)
            DB_Global_Edit_Single.EditGSE("Spare2_integer", 0, "1")
            ' Saves all three edits together; the flag written just above makes later calls stop
            ' at the check in this method.
            DB_Global_Edit_Single.SaveGSE()

            Dim s5 As New StreamWriter(PC_local_Settings_path & "SMS_Process.dat")
            ' The expiry day number is also written to this file, on its own line.
            s5.WriteLine(permanent_date)
            s5.Close()
            s5.Dispose()

            'Write Registration Key
            Dim s6 As New StreamWriter(PC_local_Settings_path & "Cloud_Host_Key.dat") ' This is an unencrypted file to hold the activation key
            s6.Write(Trim(key_d))
            s6.Close()
            s6.Dispose()
            edition_mode = 0
            registration_key = Trim(key_d)
            MsgBox("Cloud Host has now been configured with a fourteen day licence Key which allows ample time for your permanent key to be supplied to you via email if you have purchased this program from Pastoral Care", vbInformation, Pc)
        Catch ex As Exception
            ' Failures only show the message. Table edits or files written before the error are
            ' not undone.
            MsgBox("Unable to setup the temporary key due to the following error-" & Carriage_R_D & ex.Message)
        End Try
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub Key_KeyDown(sender As Object, e As KeyEventArgs) Handles Key.KeyDown
        ' Enter in the key box runs the same validation as the apply button.
        If e.KeyCode = Keys.Enter Then
            btn_apply.PerformClick()
        End If
    End Sub

    Private Sub Key_TextChanged(sender As Object, e As EventArgs) Handles Key.TextChanged

    End Sub
End Class
