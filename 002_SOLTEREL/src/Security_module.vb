Module Security_module
	Dim ch As Byte
	Public Sub FileEncodeAndDecode(InputFile As String, OutputFile As String, frmt As Integer, Optional conversion_type As Integer = -1)

		Dim size As Integer
		Dim S As String
		Dim x As Long

		Try

            'CONVERT FILE
            If System.IO.File.Exists(OutputFile) Then System.IO.File.Delete(OutputFile)

			FileOpen(1, InputFile, OpenMode.Binary, OpenAccess.Read)
			FileOpen(2, OutputFile, OpenMode.Binary, OpenAccess.Write)
			size = LOF(1)
			For x = 1 To FileLen(InputFile)
				FileGet(1, ch, x) : S = Chr(ch)
				If frmt = 0 Then
					S = Decrypttext(S)
				Else
					S = Encrypttext(S)
				End If
				FilePut(2, S, x, False)
			Next
			FileClose(1) : FileClose(2)

			If conversion_type = 1 Then
				Exit Sub
			End If


            If System.IO.File.Exists(InputFile) Then System.IO.File.Delete(InputFile)
            System.IO.File.Copy(OutputFile, InputFile)
            If System.IO.File.Exists(OutputFile) Then System.IO.File.Delete(OutputFile)

        Catch ex As Exception


		End Try
	End Sub
	' The key is the one the Cloud Host (003, Common_All) encodes with: the computers it lists in Church_Names.dat (CLD-)
	' and the church key (IDC-) are decoded here.
	Private Function EncryptText(ByVal strText As String)
		Dim strKey As String = "%&gkI(159:Srnv20"
		Dim counter As Integer
		Dim acharacter As Integer
		Dim encryptedtext As String = ""
		strKey = UCase(strKey)
		If Len(strKey) Then
			For counter = 1 To Len(strText)
				acharacter = Asc(Mid$(strText, counter, 1))
				acharacter = acharacter + Asc(Mid$(strKey, (counter Mod Len(strKey)) + 1, 1))
				encryptedtext = encryptedtext + Chr(acharacter And 255)
			Next counter
		Else
			encryptedtext = strText
		End If
		EncryptText = encryptedtext
	End Function

	Private Function DecryptText(ByVal strText As String)
		Dim strKey As String = "%&gkI(159:Srnv20"
		Dim counter As Integer
		Dim acharacter As Integer
		Dim unencryptedtext As String = ""
		strKey = UCase(strKey)
		If Len(strKey) Then
			For counter = 1 To Len(strText)
				acharacter = Asc(Mid$(strText, counter, 1))
				acharacter = acharacter - Asc(Mid$(strKey, (counter Mod Len(strKey)) + 1, 1))
				unencryptedtext = unencryptedtext + Chr(acharacter And 255)
			Next counter
		Else
			unencryptedtext = strText
		End If
		DecryptText = unencryptedtext
	End Function
	Function password_encrypt(AA As String, frmt As Integer) As String

		Dim i As Integer
		Dim page_Answer As String = ""
		Dim xx As String = ""

		If Len(AA) = 0 Then Return ""
		For i = 1 To Len(AA)
			xx = Mid$(AA, i, 1)
			If frmt = 0 Then
				xx = Encrypttext(xx)
			Else
				xx = Decrypttext(xx)
			End If

			page_Answer = page_Answer + xx
		Next
		password_encrypt = page_Answer

	End Function
	Public Function Read_only_test() As Integer
		Dim sss As String
		Dim ss As String
		If security_mode = -1 Then
			If security_level(31) = -1 Then

				sss = "Unable to save any new data within this family file as you only have 'Read Only' access on your password." & vbCr & vbCr
				ss = "Security access has been set-up by your computer administrator to only allow you limited access within Pastoral Care."
				Call MsgBox(sss & ss, MsgBoxStyle.Information, Pc)
				Read_only_test = 0
				Exit Function
			End If
		End If
		Read_only_test = -1
	End Function
	Public Function Family_File_security() As Integer
		Dim sss As String
		Dim ss As String
		If security_mode = -1 Then
			If security_level(2) = 0 And security_level(31) = 0 Then

				sss = "Unable to enter a Family File as your password does not allow you access." & vbCr & vbCr
				ss = "Security access has been set-up by your computer administrator to only allow you limited access within Pastoral Care."
				Call MsgBox(sss & ss, MsgBoxStyle.Information, Pc)
				Family_File_security = 0
				Exit Function
			End If
		End If
		Family_File_security = -1
	End Function
	Public Function Report_Secure_Test(mq As Integer) As Integer
		If security_mode = 0 Then Return -1
		If security_level(mq) = -1 Then
			Return -1
		Else
			Return 0
		End If
	End Function
	Public Function Secure_Test_Suppress(mq As Integer) As Integer
		If security_mode = 0 Then Return 0
		If security_level(mq) = -1 Then Return 0 Else Return 1
	End Function
	Public Function Secure_Test(ByVal mq As Integer) As Integer
		Dim sss As String
		Dim ss As String

		If security_mode = 0 Then Return 0
		If security_level(mq) = -1 Then Return 0

		If mq = 2 Then
			If security_level(31) = -1 Then
				Return 0
			End If
		End If

		If suppress_security_message = -1 Then
			Return 1
		End If
		sss = "Unable to enter this area as your security level does not allow access." & vbCr & vbCr
		ss = "Security access has been set-up by your computer administrator to only allow you limited access within Pastoral Care."
		Call MsgBox(sss & ss, MsgBoxStyle.Information, Pc)
		Secure_Test = 1
	End Function
End Module
