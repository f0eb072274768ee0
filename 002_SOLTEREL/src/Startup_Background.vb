' Keeps a form parked off screen that holds a spell checker and the combo boxes for availability
' patterns, fonts and colours. On load it fills those lists and attaches the US and Australian
' dictionaries plus a per-user dictionary, creating and saving one when none exists. Word
' additions raise a flag that Save_User_Dictionary checks before writing the file, and the other
' methods let callers list, add or remove user words.
Imports TXTextControl
Public Class Startup_Background
    Dim User_Dictionary = New Proofing.UserDictionary
    ''' <summary>
    ''' Raising the flag here lets Save_User_Dictionary skip the disk write when no word was added.
    ''' </summary>
    Private Sub TxSpellChecker1_UserDictionaryWordAdded(sender As Object, e As Proofing.UserDictionaryWordAddedEventArgs) Handles TxSpellChecker1.UserDictionaryWordAdded
        Dictionary_New_Word_Added = True
    End Sub

	Private Sub Startup_Background_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
		' While program_sutting_down is 0 the close is cancelled, so the form and its dictionaries
		' stay alive until shutdown sets the flag.
		If program_sutting_down = 0 Then
			e.Cancel = True
		End If
	End Sub

    Private Sub Help_Background_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Pattern_Available_Day.Items.Add("Sunday")
        Pattern_Available_Day.Items.Add("Monday")
        Pattern_Available_Day.Items.Add("Tuesday")
        Pattern_Available_Day.Items.Add("Wednesday")
        Pattern_Available_Day.Items.Add("Thursday")
        Pattern_Available_Day.Items.Add("Friday")
        Pattern_Available_Day.Items.Add("Saturday")
        Pattern_Available_Day.SelectedIndex = 0

        Pattern2_Day.Items.Add("Sunday")
        Pattern2_Day.Items.Add("Monday")
        Pattern2_Day.Items.Add("Tuesday")
        Pattern2_Day.Items.Add("Wednesday")
        Pattern2_Day.Items.Add("Thursday")
        Pattern2_Day.Items.Add("Friday")
        Pattern2_Day.Items.Add("Saturday")
        Pattern2_Day.SelectedIndex = 0

        ' Index 0 is the plain "Week" entry, which becomes the default selection below.
        Pattern2_Week.Items.Add("Week")
        Pattern2_Week.Items.Add("2nd Week")
        Pattern2_Week.Items.Add("3rd Week")
        Pattern2_Week.Items.Add("4th Week")
        Pattern2_Week.SelectedIndex = 0

        Common_Font_Colour.Setup_Fonts_Combo(Font_Display, "Arial")
        Common_Font_Colour.Setup_Colour_Combo(Colour_Background, "Black", 0)

        ' Placing the top 200 pixels below the primary screen's height keeps the form out of view
        ' while it stays open.
        Top = Screen.PrimaryScreen.Bounds.Height + 200
        Left = 0


        ' Each dictionary is added only when its file exists, so a missing file just leaves that
        ' language out.
        If System.IO.File.Exists(root_path & "Dictionaries\en_US.dic") Then
            Dim US_Dic = New Proofing.OpenOfficeDictionary(root_path & "Dictionaries\en_US.dic")
            TxSpellChecker1.Dictionaries.Add(US_Dic)
        End If


        If System.IO.File.Exists(root_path & "Dictionaries\en_AU.dic") Then
            Dim AU_Dic = New Proofing.OpenOfficeDictionary(root_path & "Dictionaries\en_AU.dic")
            TxSpellChecker1.Dictionaries.Add(AU_Dic)
        End If

        If System.IO.File.Exists(local_setting_path & "Dictionary\User_Dictionary.txd") Then
            User_Dictionary = New Proofing.UserDictionary(local_setting_path & "Dictionary\User_Dictionary.txd")
            TxSpellChecker1.Dictionaries.Add(User_Dictionary)
        Else
            ' Any error here, such as the folder already existing, is ignored so the save below
            ' can still run.
            Try
                MkDir(local_setting_path & "Dictionary")
            Catch ex As Exception

            End Try
            User_Dictionary.name = "User_Dictionary.txd"
            User_Dictionary.AddWord("")
            TxSpellChecker1.Dictionaries.Add(User_Dictionary)
            User_Dictionary.save(local_setting_path & "Dictionary\User_Dictionary.txd")
        End If

    End Sub
    Sub Save_User_Dictionary()
        ' The event stores True, which Visual Basic compares equal to -1; the flag is not cleared
        ' here, so later calls save again.
        If Dictionary_New_Word_Added = -1 Then

            User_Dictionary.save(local_setting_path & "Dictionary\User_Dictionary.txd")
        End If
    End Sub
    Sub Add_User_Dictionary()
        Global_listbox.Items.Clear()
        Global_listbox.Items.AddRange(User_Dictionary.toarray)
    End Sub
    Sub Remover_Dictionary_Word(wrd As String)
        User_Dictionary.RemoveWord(wrd)
    End Sub
    Sub Add_Dictionary_Word(wrd As String)
        User_Dictionary.addword(wrd)
    End Sub
	Private Sub Startup_Background_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
		Application.DoEvents()
	End Sub

	Private Sub Venue_Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Venue_Project.SelectedIndexChanged
		' Cleared first so rooms from the previously selected venue do not remain.
		Room_list.Items.Clear()
		Venue_Booking_Module.Load_Venue_Room_with_ID(Room_list, ComboItemD(Venue_Project, -1))
	End Sub
End Class
