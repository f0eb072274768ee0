' Carries out toolbox actions shared by the program's forms: opening the PDF manual at a chosen
' page, help entries, several dialogs, the family-file and navigation flows, and exit.
' Toolbox_Manual_specific_page maps an area number to a page. It then asks shell32's
' FindExecutable for the program associated with the manual. If that program looks like an Adobe
' reader, it is started with an /A page argument; otherwise, or if that start fails, the PDF is
' opened through the shell. Several methods exchange results with dialogs through the shared
' globals pass1 and pass2, which are set before ShowDialog and read after it.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Module Tools_Control

    Private Const MAX_PATH As Long = 260

    ''' <summary>
    ''' On success FindExecutable writes the associated program's path into the caller's
    ''' preallocated lpResult buffer and returns a value greater than 32.
    ''' </summary>
    Private Declare Auto Function FindExecutable Lib "shell32.dll" (ByVal lpFile As String, ByVal lpDirectory As String, ByVal lpResult As String) As Integer

    Public Sub Toolbox_Manual_specific_page(ByVal Area As Integer)
        ' Area numbers outside 1 to 26 leave tmppage at 1.
        Dim tmppage As Integer = 1
        Select Case Area
            Case 1
                tmppage = 69
            Case 2
                tmppage = 406
            Case 3
                tmppage = 140
            Case 4
                tmppage = 260
            Case 5
                tmppage = 221
            Case 6
                tmppage = 295
            Case 7
                tmppage = 183
            Case 8
                tmppage = 278
            Case 9
                tmppage = 850
            Case 10
                tmppage = 973
            Case 11
                tmppage = 1168
            Case 12
                tmppage = 1017
            Case 13
                tmppage = 1020
            Case 14
                tmppage = 1018
            Case 15
                tmppage = 1014
            Case 16
                tmppage = 929
            Case 17
                tmppage = 989
            Case 18
                tmppage = 1146
            Case 19
                tmppage = 1030
            Case 20
                tmppage = 1065
            Case 21
                tmppage = 523
            Case 22
                tmppage = 567
            Case 23
                tmppage = 94
            Case 24
                tmppage = 1158
            Case 25
                tmppage = 795
            Case 26
                tmppage = 610
        End Select


        If System.IO.File.Exists(root_path + Pastoral_Care_Manual) = False Then
            MsgBox("The Pastoral Care manual is missing from where it should have been installed, installing Pastoral Care again will install the manual", vbInformation + vbOKOnly, Pc)
            Exit Sub
        End If

        Try

            ' The PDF_Message dialog is shown before any launch whenever PDF_Message.Dat is absent
            ' from local_setting_path.
            If System.IO.File.Exists(local_setting_path + "PDF_Message.Dat") = False Then PDF_Message.ShowDialog()


            Dim DocNameStr As String, RepNameStr As String
            Dim WildcardStr As String
            Dim ResultStr As String
            Dim RetVal As Integer
            Dim Pos As Integer
            Dim Notadobe As Integer

            DocNameStr = root_path + Pastoral_Care_Manual
            WildcardStr = ""

            ' The buffer is filled with MAX_PATH spaces so the API has room to write the path. The
            ' unused padding is removed by Trim before the path is used.
            ResultStr = Space$(MAX_PATH)

            RetVal =
                FindExecutable(DocNameStr, WildcardStr, ResultStr)
            Notadobe = 0
            ' Notadobe becomes -1 when the path, in any case, contains ACRORD or ADOBE; for
            ' example, a path ending in AcroRd32.exe matches the first test.
            Pos = InStr(UCase(ResultStr), "ACRORD")
            If Pos > 0 Then Notadobe = -1
            Pos = InStr(UCase(ResultStr), "ADOBE")
            If Pos > 0 Then Notadobe = -1
            ' On lookup failure, an empty result or a non-Adobe program, the PDF opens through its
            ' file association, so the page number is used only on the Adobe path.
            If RetVal < 32 Or Len(Trim(ResultStr)) = 0 Or Notadobe = 0 Then
                Try
                    Process.Start(root_path + Pastoral_Care_Manual)
                Catch ex As Exception
                    MsgBox("Pastoral Care has its manual in PDF format, you need to have the a Adobe PDF reader installed to view the Pastoral Care Manual", vbOKOnly + vbInformation, Pc)
                End Try
                Exit Sub
            End If
            Try
                ' For area 1 the arguments are /A "page=69" followed by the quoted manual path.
                Process.Start(Trim(ResultStr), "/A " & Chr(34) & "page=" & tmppage & Chr(34) & " " & Chr(34) + root_path + Pastoral_Care_Manual + Chr(34))
            Catch ex As Exception


                Try
                    Process.Start(root_path + Pastoral_Care_Manual)
                Catch ex2 As Exception
                    MsgBox("Pastoral Care has its manual in PDF format, you need to have the a Adobe PDF reader installed to view the Pastoral Care Manual", vbOKOnly + vbInformation, Pc)

                End Try

            End Try
        Catch ex As Exception
            Try
                Process.Start(root_path + Pastoral_Care_Manual)
            Catch ex2 As Exception

                MsgBox("Pastoral Care has its manual in PDF format, you need to have the a Adobe PDF reader installed to view the Pastoral Care Manual", vbOKOnly + vbInformation, Pc)

            End Try

        End Try


    End Sub
    ''' <summary>
    ''' ps selects the action: 1 shows help for button id, 2 shows contents, 3 shows the index, 4
    ''' opens the whole manual with no page, and 5 to 7 show dialogs. Other values do nothing, and
    ''' id is used only when ps is 1.
    ''' </summary>
    Public Sub ToolBox_Help(ByVal id As String, ByVal ps As Integer)

        Select Case ps
            Case 1
                LoadHelpButton(id)
            Case 2

                Load_Help_Contents()
            Case 3

                Load_Help_Index()

            Case 4
                ' PDF manual
                Try


                    If System.IO.File.Exists(local_setting_path + "PDF_Message.Dat") = False Then PDF_Message.ShowDialog()

                    If System.IO.File.Exists(root_path + Pastoral_Care_Manual) = False Then
                        MsgBox("The Pastoral Care manual is missing from where it should have been installed, installing Pastoral Care again will install the manual", vbInformation + vbOKOnly, Pc)
                    Else

                        Process.Start(root_path + Pastoral_Care_Manual)
                    End If
                Catch ex As Exception
                    MsgBox("Pastoral Care has its manual in PDF format, you need to have the a Adobe PDF reader installed to view the Pastoral Care Manual", vbOKOnly + vbInformation, Pc)
                End Try
            Case 5
                About.ShowDialog()
            Case 6
                Getting_started.ShowDialog()
            Case 7
                ' pass1 is cleared before Web_Tutor opens, so a value left by an earlier dialog is
                ' not seen by it.
                pass1 = 0
                Web_Tutor.ShowDialog()


        End Select

    End Sub
    ''' <summary>
    ''' The dialog opens directly when security_mode is off or when level 71 or level 75 is
    ''' non-zero. Secure_Test(71) runs only when both levels are 0, and a positive result blocks the
    ''' dialog.
    ''' </summary>
    Public Sub Venue_Booking_Activate()
        If security_mode <> True Then GoTo neck
        If Not (security_level(71) = 0 And security_level(75) = 0) Then GoTo neck
        If Secure_Test(71) > 0 Then Exit Sub
neck:
        Venue_Month_Display.ShowDialog()


    End Sub
    Public Sub Quick_Date_Activate()
        Quick_Date.ShowDialog()
    End Sub
    Public Sub Group_Activate()
        Group_Display.ShowDialog()
    End Sub

    Public Sub ToolBox_Family(ByVal frm As Form)

        ' THIS OPENS MEMBER SEARCH AND THEN THE FAMILY FILE

        Dim tmpsecurity As Integer = Family_File_security()
        ' A result of 0 from Family_File_security ends the call before any dialog opens.
        If tmpsecurity = 0 Then Exit Sub

        CursorBusy()

        clear_all()
        pass1 = 0
        ' Editor_Search reports a chosen member by leaving pass1 True (-1); any other value ends
        ' the flow here.
        Editor_Search.ShowDialog()

        If pass1 = True Then
            pass1 = 2 ' search not wanted,but student punch card
            Open_Family_File_For_Edit(frm)
        End If
    End Sub
    Public Sub ToolBox_Navigate(ByVal frm As Form, ByVal ps As Integer)


        Navigate_dont_move = 0 ' not returning here so fine
        CursorBusy()
        clear_all()
        Get_Window_Size(frm)

        ' pass2 carries ps into Navigate and comes back holding the chosen area, where -1 means
        ' the Main Menu.
        pass2 = ps
        pass1 = 0

        Navigate.ShowDialog()

        ' pass1 True means navigation was abandoned, and the calling form stays open.
        If pass1 = True Then Exit Sub
        Dim tmparea As Integer
        If pass2 = -1 Then
            Get_Window_Size(frm)
            MainMenu.Show()
            MainMenu.BringToFront()
        Else
            Program_area_change(pass2, tmparea)
        End If

        ' Navigate and Program_area_change can set this flag to keep the current form as it is.
        If Navigate_dont_move = True Then Exit Sub

        ' tmparea is -1 (True) only when Program_area_change refused; Main Menu leaves it 0.
        If tmparea <> True Then
            ' Naviagate_Active is True only while frm is being hidden or closed. MainMenu is
            ' hidden rather than closed because closing it is how Toolbox_Close exits.
            Naviagate_Active = True
            If frm.Name = "MainMenu" Then
                frm.Hide()
            Else
                frm.Close()
            End If
            Naviagate_Active = 0
        End If
    End Sub

    ''' <summary>
    ''' cnl is passed ByRef so the caller learns the outcome: True (-1) when the user answers No,
    ''' and 0 when leaving goes ahead.
    ''' </summary>
    Public Sub Toolbox_Close(Optional ByRef cnl As Integer = 0)

        cnl = 0
        If MsgBox("Please confirm that you wish to leave Pastoral Care", vbYesNo + vbQuestion, Pc) = vbNo Then
            cnl = True
            Exit Sub
        End If
        ' The flag is set before MainMenu.Close, so it is already in place while MainMenu's
        ' closing code runs.
        Change_DB_Dont_Backup_Data = True
        MainMenu.Close()

    End Sub
    Public Sub ToolBox_Scribble_Pad()
        CursorBusy()


        Scribble_Pad.ShowDialog()
    End Sub
End Module
