Imports System.Text.RegularExpressions
Imports System.IO
Imports MailBee
Imports MailBee.Mime
Imports MailBee.SmtpMail
Imports TXTextControl

Module Email_Module
	Public Sub Find_Email_Signature_Document(Signature_Label As Label)
		'Tests if the Default_Signature exists and displays it on screen
		If Len(Default_Signature) = 0 Then Signature_Label.Text = ""
		If File.Exists(Email_Signature_Path & Default_Signature & ".Eso") Then
			Signature_Label.Text = "Signature = " & Default_Signature
		Else
			Signature_Label.Text = ""
		End If
	End Sub

	Public Sub Get_Signature_Documents(ByRef Email_Signature_Memory As String, ByRef Email_Signature_Plain_text_Memory As String, opt As Integer)
		'Gets the names of the default_Signature and the standard html signature if they exist
		Dim pth1 As String = Email_Signature_Path & Default_Signature & ".Eso"
		Dim pth2 As String
		' When no signature file exists, both ByRef outputs are left exactly as passed in.
		If File.Exists(pth1) = True Then
			pth2 = Email_Current_Edit_Path
			Dim Subjct As String = ""
			Load_In_Email(Startup_Background.Email_Signature, pth1, Subjct, pth2, opt)
			Startup_Background.Email_Signature.Save(Email_Signature_Memory, StringStreamType.HTMLFormat)
			Startup_Background.Email_Signature.Save(Email_Signature_Plain_text_Memory, StringStreamType.PlainText)
		End If
	End Sub

	Public Function Email_Sender_Setup() As Integer
		'#####################Error Trap Section
		On Error Resume Next
		' Cleared first so an earlier manual sender is not reused when the pre-sender is off or
		' the dialog is cancelled.
		Manual_Email_Sender_Entering = 0
		If Email_Pre_Sender_Setup = 0 Then Exit Function			'options to not use the pre-sender module
		If Cloud_Active = 0 Then
			DB_Global_View_Single.OpenGSV("Tbl_Email_Setup")
			'this whole routine must be correct as some computers using cloud only have the database not the data
			If Len(alternative_email_address) > 0 Then
				PassB = alternative_email_address
			Else
				PassB = DB_Global_View_Single.ViewGSV("Email_Address", 0)
			End If
			If Len(alternative_email_name) > 0 Then
				PassA = alternative_email_name
			Else
				PassA = DB_Global_View_Single.ViewGSV("Your_Name", 0)
			End If
		Else
			PassB = Cloud_Email_Address
			PassA = Cloud_email_Name
		End If
		' Reset so that only the dialog setting pass1 to -1 counts as the exit button. The
		' function returns -1 on exit and 0 otherwise.
		pass1 = 0
		Email_Pre_Sender.ShowDialog()
		If pass1 = -1 Then Email_Sender_Setup = -1 : Exit Function				'pressed the exit button
		Manual_Email_Sender_Entering = -1
		Manual_Email_Name = PassA
		Manual_Email_Sender = PassB
		Exit Function
	End Function

	Public Sub Build_email_custom_Letter(lst As ListBox, checkd As CheckBox)
		'##################################Error trap section for this subroutine
		Dim Di As DirectoryInfo = New DirectoryInfo(Custom_Letter_Path)
		For Each fi As FileInfo In Di.GetFiles("*.CsL")
			Try
				' Drops the four-character ".CsL" extension, so "Welcome.CsL" lists as "Welcome".
				' Items are appended, not cleared here.
				Dim FileName As String = Left(fi.Name, Len(fi.Name) - 4)
				lst.Items.Add(FileName)
			Catch ex As Exception

			End Try
		Next
		If lst.Items.Count > 0 Then
			lst.SelectedIndex = 0
			checkd.Enabled = True
		Else
			checkd.Enabled = False
		End If
	End Sub

	Public Sub Activate_Email_Queue(Auto_Start_Send As Integer, Smtp_server As String, Server_Authentication As Integer, Mail_User_Name As String, Mail_Password As String,
	mail_Authentication As Integer, Mail_Option As Integer, Auto_Port_SSL As Integer, SSL_Mode As Integer, SSL_Option As Integer, Port As Integer, Chunking As Integer,
	Email_Address As String, Email_Name As String, Email_Delay As Integer, Email_Delay_Email As String, Email_delay_Time As String, Email_Restriction As Integer,
	Email_Restriction_Amount As Integer)
		'activates the email_queue program
		Dim pth As String
		Try
			pth = Email_Data_Path & "Email_Setup.dat"
			If File.Exists(pth) Then File.Delete(pth)
			Dim SW As StreamWriter = New StreamWriter(pth)
			'Saves the current email details to a data file for the queue program to read when it starts
			SW.WriteLine(Smtp_server)
			SW.WriteLine(Server_Authentication)
			SW.WriteLine(Mail_User_Name)
			SW.WriteLine(Mail_Password)
			SW.WriteLine(mail_Authentication)
			SW.WriteLine(Mail_Option)
			SW.WriteLine(Auto_Port_SSL)
			SW.WriteLine(SSL_Mode)
			SW.WriteLine(SSL_Option)
			SW.WriteLine(Port)
			SW.WriteLine(Chunking)
			SW.WriteLine(Email_Address)
			SW.WriteLine(Email_Name)
			SW.WriteLine(Email_Delay)
			SW.WriteLine(Email_Delay_Email)
			SW.WriteLine(Email_delay_Time)
			SW.WriteLine(Email_Restriction)
			SW.WriteLine(Email_Restriction_Amount)
			SW.WriteLine(Auto_Start_Send)
			SW.WriteLine(Church_Path & Family_DB)
			If Auto_Start_Send = 1 Then						'to be activated if queue is required to auto start
				SW.WriteLine(Lower_created_file_number)
				SW.WriteLine(Higher_created_file_number)
			Else
				' Two "0" lines are written so the file always has the same line count and line
				' positions whether or not the queue auto starts.
				SW.WriteLine("0")							'line added here to prevent addition above for the lower number
				SW.WriteLine("0")
			End If
			SW.WriteLine()
			SW.Close()
			SW.Dispose()
			Auto_Start_Send = 0							'setting this to 'zero' needed to prevent the auto queue loading twice
			If Not File.Exists(root_path & Email_Queue_Program_Name) Then
				' If the queue program is missing, the settings file (which holds the mail
				' password) is removed rather than left for a later start.
				If File.Exists(pth) Then File.Delete(pth)
				MsgBox("Unable to run the 'Queue' program as it is not installed, please reinstall Pastoral Care to fix this problem", MsgBoxStyle.Information, Pc)
				Exit Sub
			End If
			Application.DoEvents()
			Email_Queue_Start = System.Diagnostics.Process.Start(root_path & Email_Queue_Program_Name)
			Application.DoEvents()
			Exit Sub
		Catch ex As Exception
			Dim pth2 As String = ""
			Error_Control.err("Launch Queue Program", ex, pth2, 0)
		End Try
	End Sub

	Public Sub Load_In_Server_Details(ByRef Smtp_server As String, ByRef Server_Authentication As Integer, ByRef Mail_User_Name As String, ByRef Mail_Password As String, ByRef mail_Authentication As Integer, ByRef Mail_Option As Integer, ByRef Auto_Port_SSL As Integer, ByRef SSL_Mode As Integer, ByRef SSL_Option As Integer, ByRef Port As Integer, ByRef Chunking As Integer, ByRef Email_Address As String, ByRef Email_Name As String, ByRef Email_Delay As Integer, ByRef Email_Delay_Email As String, ByRef Email_delay_Time As String, ByRef Email_Restriction As Integer, ByRef Email_Restriction_Amount As Integer)
		'Loads in the details for the queue running programme for the current email
		If Cloud_Active = 0 Then
			DB_Global_View_Single.OpenGSV("Tbl_Email_Setup")
			Smtp_server = DB_Global_View_Single.ViewGSV("SMTP", 0)
			Server_Authentication = DB_Global_View_Single.ViewGSV("Server_Authentication", 0)
			Mail_User_Name = DB_Global_View_Single.ViewGSV("UserName", 0)
			If Len(alternative_email_password) > 0 Then
				Mail_Password = alternative_email_password
				' An alternative password also swaps the login user name for the alternative
				' address, so the two always go together.
				Mail_User_Name = alternative_email_address
			Else
				Mail_Password = DB_Global_View_Single.ViewGSV("PassWord1", 0)
			End If
			mail_Authentication = DB_Global_View_Single.ViewGSV("Mail_Authentication", 0)
			Mail_Option = DB_Global_View_Single.ViewGSV("Mode", 0)
			Auto_Port_SSL = DB_Global_View_Single.ViewGSV("Auto_Port_SSL", 0)
			SSL_Mode = DB_Global_View_Single.ViewGSV("Enable_SSL", 0)
			' The database column names and the variable names cross here: SSL_Mode is read from
			' "Enable_SSL" and SSL_Option from "SSL_Mode", so keep both pairs as they are when
			' renaming anything.
			SSL_Option = DB_Global_View_Single.ViewGSV("SSL_Mode", 0)
			Port = DB_Global_View_Single.ViewGSV("Port", 0)
			Chunking = DB_Global_View_Single.ViewGSV("Chunking", 0)
			If Len(alternative_email_address) > 0 Then
				Email_Address = alternative_email_address
			Else
				Email_Address = DB_Global_View_Single.ViewGSV("Email_Address", 0)
			End If
			If Len(alternative_email_name) > 0 Then
				Email_Name = alternative_email_name
			Else
				Email_Name = DB_Global_View_Single.ViewGSV("Your_Name", 0)
			End If
			Email_Delay = DB_Global_View_Single.ViewGSV("Email_Delay", 0)
			Email_Delay_Email = DB_Global_View_Single.ViewGSV("Delay_After", 0)
			Email_delay_Time = DB_Global_View_Single.ViewGSV("Delay_Time", 0)
			Email_Restriction = DB_Global_View_Single.ViewGSV("Email_Restriction", 0)
			Email_Restriction_Amount = DB_Global_View_Single.ViewGSV("Email_Restriction_Amount", 0)
		Else
			' If the cloud settings file is missing, every ByRef value keeps whatever the caller
			' passed in. Val turns a blank or missing line into 0.
			If File.Exists(local_setting_path & "Cloud_Email.Data") Then
				Dim SR As StreamReader = New StreamReader(local_setting_path & "Cloud_Email.Data")
				Smtp_server = SR.ReadLine()
				Server_Authentication = Val(SR.ReadLine())
				Mail_User_Name = SR.ReadLine()
				Mail_Password = SR.ReadLine()
				mail_Authentication = Val(SR.ReadLine())
				Mail_Option = Val(SR.ReadLine())
				Auto_Port_SSL = Val(SR.ReadLine())
				SSL_Mode = Val(SR.ReadLine())
				SSL_Option = Val(SR.ReadLine())
				Port = Val(SR.ReadLine())
				Chunking = Val(SR.ReadLine())
				Email_Address = SR.ReadLine()
				Email_Name = SR.ReadLine()
				' The cloud address, name and restriction are kept in globals so
				' Email_Sender_Setup can prefill the dialog without reading the file again.
				Cloud_Email_Address = Email_Address
				Cloud_email_Name = Email_Name
				Email_Delay = Val(SR.ReadLine())
				Email_Delay_Email = SR.ReadLine()
				Email_delay_Time = SR.ReadLine()
				Email_Restriction = Val(SR.ReadLine())
				Email_Restriction_Amount = Val(SR.ReadLine())
				Cloud_Email_Restiction = Email_Restriction
				Cloud_Email_Restiction_amount = Email_Restriction_Amount
				SR.Close()
				SR.Dispose()
			End If
		End If
	End Sub

	Public Function load_Email_List(id As Integer) As Integer
		'loads in the current list data
		Global_listbox.Items.Clear()
		DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_list_name] WHERE [list_id] =" & Str(id) & ";")
		Dim list_order As String = DB_Family_View_Single.ViewSV("list_order", Nothing)
		Dim list_order_active As String = DB_Family_View_Single.ViewSV("list_order_active", Nothing)
		Dim hidden_flag As Integer = DB_Family_View_Single.ViewSV("list_hidden", Nothing)
		Dim Other_Surname As Integer = DB_Family_View_Single.ViewSV("list_other_surname", Nothing)
		Dim Send_Flag As Integer = DB_Family_View_Single.ViewSV("list_Send", Nothing)

		Global_Checklist.Items.Clear()
		Dim i As Integer = 1
		Do
			' list_order holds up to three characters, each 1, 2 or 3, giving the display order of
			' personal, family and business email.
			Dim flag As String = Mid(list_order, i, 1)
			If flag = "1" Then
				CommonClass.ListBuild(Global_Checklist, "Personal Email", 0)
			End If
			If flag = "2" Then
				CommonClass.ListBuild(Global_Checklist, "Family Email", 1)
			End If
			If flag = "3" Then
				CommonClass.ListBuild(Global_Checklist, "Business Email", 2)
			End If
			i = i + 1
		Loop Until i > 3
		'Works out the boxes to check
		For i = 0 To Math.Min(2, Global_Checklist.Items.Count - 1)
			If Mid(list_order_active, i + 1, 1) = "1" Then
				Global_Checklist.SetItemChecked(i, True)
			Else
				Global_Checklist.SetItemChecked(i, False)
			End If
		Next
		' A stored true may come back as 1 or -1, so both count as set.
		If hidden_flag = 1 Or hidden_flag = -1 Then
			Global_Email_Hidden_Checkbox.Checked = True
		Else
			Global_Email_Hidden_Checkbox.Checked = False
		End If
		If Other_Surname = 1 Or Other_Surname = -1 Then
			Global_Email_Surname_Checkbox.Checked = True
		Else
			Global_Email_Surname_Checkbox.Checked = False
		End If

		'loads in the list and filters out the dead, archived and family dissociated people from the list
		DB_Family_View_Single.OpenSV("SELECT * FROM [qry_list_load] WHERE [list_id] =" & Str(id) & ";")
		DB_Family_View_Single2.OpenSV2("[qry_filter_everything]")
		' MaxRowSV is the last row index, so the loop is inclusive.
		For i = 0 To MaxRowSV
			Dim sur_id As Integer = DB_Family_View_Single.ViewSV("surname_id", i)
			Dim per_id As Integer = DB_Family_View_Single.ViewSV("person_id", i)
			Dim tmp As Integer
			' The status filter applies only when pass35 is -1. A person is then kept only if
			' Condition is below 3 and they are neither deceased nor archived. Otherwise every row
			' in the list is kept.
			If pass35 = -1 Then
				Dim Arow As Object = DataRow_Retrieve_Data.LRow2("person_id=" & per_id)
				Dim cond As Integer = DB_Common.Vrow(Arow(0)("Condition"))
				Dim dec As Integer = DB_Common.Vrow(Arow(0)("decease"))
				Dim arch As Integer = DB_Common.Vrow(Arow(0)("Archive"))
				If cond < 3 And dec = 0 And arch = 0 Then
					tmp = -1
				Else
					tmp = 0
				End If
			Else
				tmp = -1
			End If
			If tmp = -1 Then
				CommonClass.ListBuild4(Global_listbox, DB_Family_View_Single.ViewSV("surname", i), sur_id, per_id, DB_Family_View_Single.ViewSV("forced_list", i), DB_Family_View_Single.ViewSV("forced_person", i))
			End If
		Next
		' Returns -1 for an empty list and 0 otherwise. list_Family_Mode is only updated when
		' people were loaded.
		If Global_listbox.Items.Count = 0 And export_suppress = -1 Then									'do not want the msgbox when exporting knowing it is empty
			load_Email_List = -1
			Exit Function
		ElseIf Global_listbox.Items.Count = 0 Then
			MsgBox("No people exist in this list", MsgBoxStyle.Information, Pc)									'nobody exists in list
			load_Email_List = -1
			Exit Function
		End If
		list_Family_Mode = Send_Flag
		load_Email_List = 0
	End Function

	Public Sub Load_In_Email(TX As TextControl, load_pth As String, ByRef subjct As String, pth As String, Optional opt As Integer = 0)
		'Loads in the email and any enclosures you require
		'###################################Beginning of Error Trap Section
		On Error GoTo err
		' With opt at 0 the working folder is emptied first so files from an earlier message are
		' not mixed in. pth must end with a path separator.
		If opt = 0 Then Common_File.RemoveFiles(pth, "*.*")
		MailBee.Global.LicenseKey = Mailbee_license
		Dim mb_msg As New MailBee.Mime.MailMessage
		mb_msg.LoadMessage(load_pth)
		mb_msg.Parser.WorkingFolder = pth
		Dim fil As StreamWriter = New StreamWriter(pth & "Retreive.html", False)
		fil.Write(mb_msg.GetHtmlAndSaveRelatedFiles(pth, VirtualMappingType.None, MessageFolderBehavior.AppendBasePriorityNotAbsolute))
		fil.Close()

		Dim emlRet1 As MailBee.SmtpMail.Smtp = New MailBee.SmtpMail.Smtp
		Dim st As String = ""
		emlRet1.Message.LoadMessage(load_pth)
		subjct = emlRet1.Message.Subject
		TX.Load(pth & "Retreive.html", StreamType.HTMLFormat)
		TX.Save(st, StringStreamType.HTMLFormat)
		Exit Sub
	err:
		On Error GoTo -1
		On Error Resume Next
		fil.Close()
		'need to remove all the existing files in the directory and then reload the files as zero bytes files are stopping the reload of images for
		'older emails previous to this version.  Working fine for emails previous now !!!!!!!!!!
		Common_File.RemoveFiles(pth, "*.*")
		MailBee.Global.LicenseKey = Mailbee_license
		Dim emlRet As MailBee.SmtpMail.Smtp = New MailBee.SmtpMail.Smtp			' get the email save as html
		emlRet.Message.LoadMessage(load_pth)																						' load the email that needs to be retreived
		emlRet.Message.SaveHtmlAndRelatedFiles(pth & "Retreive.html")															' save the html
		Check_For_Previous_Version_Mail(pth & "Retreive.html")																		' checks for the previous version
		Application.DoEvents()
		For Each attach As MailBee.Mime.Attachment In emlRet.Message.Attachments
			attach.Save(pth & IO.Path.GetFileName(attach.Filename), True)												' save any attachments
		Next
		subjct = emlRet.Message.Subject
		TX.Load(pth & "Retreive.html", StreamType.HTMLFormat)
		st = ""																									' begin the work for the richtext editor
		TX.Save(st, StringStreamType.HTMLFormat)
	End Sub

	Public Sub Check_For_Previous_Version_Mail(pth1 As String)
		Dim Reader As New StreamReader(pth1, System.Text.Encoding.Default)
		Dim str As String = Reader.ReadToEnd()														' Change all the items in the file
		Reader.Close()
		File.Delete(pth1)
		' Rewrites data-folder names inside the saved HTML so image and file links point at the
		' Pastoral_Care_13_Data folder.
		str = str.Replace("Pastoral_Care_12_Data", "Pastoral_Care_13_Data")
		Dim Writer = File.CreateText(pth1)
		Writer.WriteLine(str)																	'Chnage in version here
		Writer.Close()
	End Sub

	''' <summary>
	''' Returns -1 when the format is valid and 0 when it is not. A non-zero sw suppresses the
	''' message box.
	''' </summary>
	Public Function Test_Email_Format(email As String, Optional sw As Integer = 0) As Integer
		'Tests if an email address has been entered correctly and is returned to the calling Sub as '0' for an error
		email = LCase(email)
		If InStr(email, "_") > 0 Then email = email.Replace("_", "")
		If InStr(email, "-") > 0 Then email = email.Replace("-", "")
		' The pattern accepts a quoted local part or a dotted one without double dots. The domain
		' must end in a 2 to 24 character label, or be a bracketed four-part IPv4 literal.
		Dim s As String = "^(?(" & Chr(34) & ")(" & Chr(34) & "[^" & Chr(34) & "]+?" & Chr(34) & "@)|(([0-9a-z]((\.(?!\.))|" & "[-!#\$%&'\*\+/=\?\^`\{\}\|~\w])*)(?<=[0-9a-z])@))" & "(?(\[)(\[(\d{1,3}\.){3}\d{1,3}\])|(([0-9a-z][-\w]*[0-9a-z]*\.)+[a-z0-9]{2,24}))$"
		If System.Text.RegularExpressions.Regex.IsMatch(email, s) = False Then
			If sw = 0 Then MsgBox("The Email Address entered is not in a Email Format" & Carriage_R_D & "Please enter a correct Email Address", MsgBoxStyle.Information, Pc)
			Test_Email_Format = 0
			Exit Function
		End If
		Test_Email_Format = -1
	End Function

	Public Function Find_Email_Log_File(area As String) As String
		'obtains the filename to save the connection log as
		'##########################Start of Error Trap Section
		On Error Resume Next
		Dim pth As String
		Dim hh As Integer
		Dim Dates(10) As Date
		' Rotation over ten files: the first missing slot is used. Only when all ten exist is the
		' one with the oldest last-write time reused. Example: if logs 1 to 10 exist and log 4 is
		' the oldest, Connection_Log_4.txt is overwritten. Dates(0) is never used.
		For i As Integer = 1 To 10
			pth = Email_Connection_Log_Path & "Connection_Log_" & Trim(Str(i)) & ".txt"
			If Not File.Exists(pth) Then GoTo label
			Dates(i) = File.GetLastWriteTime(pth)
		Next
		hh = 1
		For i As Integer = 1 To 10
			If Dates(i) < Dates(hh) Then hh = i
		Next
		pth = Email_Connection_Log_Path & "Connection_Log_" & Trim(Str(hh)) & ".txt"
label:
		If Not File.Exists(pth) = False Then File.Delete(pth)
		Dim NW As Date = Now
		' Example header: the long date followed by a 12-hour time such as "09:05 PM".
		Dim dat As String = NW.ToLongDateString & " " & NW.ToString("hh:mm tt")
		Dim SW As StreamWriter = New StreamWriter(pth)
		SW.WriteLine(dat)
		SW.WriteLine("Area the Log was taken from = " & area)
		SW.WriteLine("")
		SW.Close()
		SW.Dispose()
		Find_Email_Log_File = pth
	End Function

	Public Function Find_Email_Failed_Log_File() As String
		'obtains the filename to save the failed connection log as
		'##########################Start of Error Trap Section
		On Error Resume Next
		Dim pth As String
		Dim hh As Integer
		Dim Dates(10) As Date
		' Same ten-slot rotation as the connection log, but this only frees the chosen path and
		' returns it. The caller creates the file.
		For i As Integer = 1 To 10
			pth = Email_Failed_Log_Path & "Failed_Log_" & Trim(Str(i)) & ".txt"
			If Not File.Exists(pth) Then GoTo label2
			Dates(i) = File.GetLastWriteTime(pth)
		Next
		hh = 1
		For i As Integer = 1 To 10
			If Dates(i) < Dates(hh) Then hh = i
		Next
		pth = Email_Failed_Log_Path & "Failed_Log_" & Trim(Str(hh)) & ".txt"
label2:
		If File.Exists(pth) Then File.Delete(pth)
		Find_Email_Failed_Log_File = pth
	End Function

	Public Sub HighlightHyperlinks(tx As TextControl, Highlight As Boolean)
		'locates the hyperlinks in the current mail letter
		Dim aLen As Integer = 0
		Dim anum As Integer = 0
		' The current selection is saved because ShowLink moves it over each link. It is then
		' restored.
		aLen = tx.Selection.Start
		anum = tx.Selection.Length
		' change hyperlink color
		For Each Link As TextField In tx.HypertextLinks
			ShowLink(tx, Link, Highlight)
		Next
		' change document link color
		For Each Link As TextField In tx.DocumentLinks
			ShowLink(tx, Link, Highlight)
		Next
		tx.Selection.Start = aLen
		tx.Selection.Length = anum
		If anum = 0 Then
			tx.Selection.Underline = FontUnderlineStyle.NoUnderLine
			tx.Selection.ForeColor = Color.Black
		End If
	End Sub

	Public Sub ShowLink(tx As TextControl, Link As TextField, Highlight As Boolean)
		' TextField.Start counts from 1 while Selection.Start counts from 0, so one is taken off
		' to select exactly the link text.
		tx.Selection.Start = Link.Start - 1
		tx.Selection.Length = Link.Length
		If Hyper_link_view = -1 Then
			tx.Selection.ForeColor = Color.Blue
			tx.Selection.Underline = FontUnderlineStyle.DoubleUnderLine
		Else
			tx.Selection.ForeColor = Color.Black
			tx.Selection.Underline = FontUnderlineStyle.NoUnderLine
		End If
	End Sub
End Module
