''' <summary>
''' Turns a tutor number into a web address and opens it, so each number picks one step of one
''' online tutorial. The numbers are grouped into fixed blocks with one page per block, and
''' subtracting the block's offset gives a 1-based step index within that page. In each range block
''' two steps open the page itself with no anchor: the first step, and one other that differs by
''' block. Every other step appends an anchor built from the index. The finished address goes to
''' Process.Start, and any failure along the way ends in a single message rather than an error.
''' </summary>
Module Web_Tutor_Module
    ''' <summary>
    ''' Tutor_to_Run is the global step number. Offset is one less than the block's first number, so
    ''' Index runs from 1 at the block start. Anchor is declared inside each branch and is empty
    ''' where the page should open at its top.
    ''' </summary>
    Sub Launch_Tutor(ByVal Tutor_to_Run As Integer)
        Try
            Dim URLAccess As String = ""
            Dim Index As Integer
            Dim Offset As Integer
            Select Case Tutor_to_Run
                ' Example: 3 gives Index 3, which is neither 1 nor 4, so the page gets the anchor
                ' #Anchor3; 4 gives Index 4 and opens the page with no anchor.
                Case 1 To 5   '1-5
                    Offset = 0
                    Index = Tutor_to_Run - Offset
                    If Index = 1 Or Index = 4 Then
                        Dim Anchor As String = ""
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-getting-started/" & Anchor
                    Else
                        Dim Anchor As String = "#Anchor" & Index
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-getting-started/" & Anchor
                    End If
                ' This block has only four steps, and its second anchorless step is Index 3 rather
                ' than 4; for instance 8 gives Index 3 and no anchor, while 9 gives #Anchor4.
                Case 6 To 9 ' 6-9
                    Offset = 5
                    Index = Tutor_to_Run - Offset
                    If Index = 1 Or Index = 3 Then
                        Dim Anchor As String = ""
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-reports/" & Anchor
                    Else
                        Dim Anchor As String = "#Anchor" & Index
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-reports/" & Anchor

                    End If
                Case 10 To 15   '10-15
                    Offset = 9
                    Index = Tutor_to_Run - Offset
                    If Index = 1 Or Index = 4 Then
                        Dim Anchor As String = ""
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-cloud/" & Anchor
                    Else
                        Dim Anchor As String = "#Anchor" & Index
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-cloud/" & Anchor
                    End If
                Case 16 To 21  '16-21
                    Offset = 15
                    Index = Tutor_to_Run - Offset
                    If Index = 1 Or Index = 4 Then
                        Dim Anchor As String = ""
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-visitation/" & Anchor
                    Else
                        Dim Anchor As String = "#Anchor" & Index
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-visitation/" & Anchor
                    End If
                Case 22 To 27   '22-27
                    Offset = 21
                    Index = Tutor_to_Run - Offset
                    If Index = 1 Or Index = 4 Then
                        Dim Anchor As String = ""
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-roll/" & Anchor
                    Else
                        Dim Anchor As String = "#Anchor" & Index
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-roll/" & Anchor
                    End If
                Case 28 To 32  '28-32
                    Offset = 27
                    Index = Tutor_to_Run - Offset
                    If Index = 1 Or Index = 4 Then
                        Dim Anchor As String = ""
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-finance/" & Anchor
                    Else
                        Dim Anchor As String = "#Anchor" & Index
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-finance/" & Anchor
                    End If
                Case 33 To 37  '33-37
                    Offset = 32
                    Index = Tutor_to_Run - Offset
                    If Index = 1 Or Index = 4 Then
                        Dim Anchor As String = ""
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-weekly-statistics/" & Anchor
                    Else
                        Dim Anchor As String = "#Anchor" & Index
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-weekly-statistics/" & Anchor
                    End If
                ' This is one of the twelve-step blocks, with Index 8 as its second anchorless
                ' step, so 45 opens the page bare and 47 gives Index 10 and #Anchor10.
                Case 38 To 49  '38-49
                    Offset = 37
                    Index = Tutor_to_Run - Offset
                    If Index = 1 Or Index = 8 Then
                        Dim Anchor As String = ""
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-rosters/" & Anchor
                    Else
                        Dim Anchor As String = "#Anchor" & Index
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-rosters/" & Anchor
                    End If
                ' The block starts at 52, so Offset 51 keeps its first step at Index 1 even though
                ' 50 and 51 belong to no block.
                Case 52 To 57  '52-57
                    Offset = 51
                    Index = Tutor_to_Run - Offset
                    If Index = 1 Or Index = 4 Then
                        Dim Anchor As String = ""
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-child-safe/" & Anchor
                    Else
                        Dim Anchor As String = "#Anchor" & Index
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-child-safe/" & Anchor
                    End If
                ' Seven steps here, with Index 5 as the second anchorless step; 62 gives Index 5
                ' and no anchor.
                Case 58 To 64  '58-64
                    Offset = 57
                    Index = Tutor_to_Run - Offset
                    If Index = 1 Or Index = 5 Then
                        Dim Anchor As String = ""
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-library-manager/" & Anchor
                    Else
                        Dim Anchor As String = "#Anchor" & Index
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-library-manager/" & Anchor
                    End If
                Case 65 To 71  '65-71
                    Offset = 64
                    Index = Tutor_to_Run - Offset
                    If Index = 1 Or Index = 5 Then
                        Dim Anchor As String = ""
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-registry/" & Anchor
                    Else
                        Dim Anchor As String = "#Anchor" & Index
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-registry/" & Anchor
                    End If
                Case 72 To 81  '72-81
                    Offset = 71
                    Index = Tutor_to_Run - Offset
                    If Index = 1 Or Index = 6 Then
                        Dim Anchor As String = ""
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-venue-booking/" & Anchor
                    Else
                        Dim Anchor As String = "#Anchor" & Index
                        URLAccess = "http://tutorhelp.example/tutors-pc-13-venue-booking/" & Anchor
                    End If
                ' Twelve steps for this page: 93 gives Index 12 and #Anchor12, the last anchor
                ' this range can produce, while Index 7 opens the page bare.
                Case 82 To 93  '82-93
                    Offset = 81
                    Index = Tutor_to_Run - Offset
                    If Index = 1 Or Index = 7 Then
                        Dim Anchor As String = ""
                        URLAccess = "http://tutorhelp.example/tutors-pc13-the-explore-tab/" & Anchor
                    Else
                        Dim Anchor As String = "#Anchor" & Index
                        URLAccess = "http://tutorhelp.example/tutors-pc13-the-explore-tab/" & Anchor
                    End If
                ' A single number outside every range, reaching step 13 of the same page the 82-93
                ' block uses. Select Case takes the first case that matches, and no range here
                ' contains 113, so its place between the other cases does not change the result.
                Case 113  '113, the Explore tab's Step 13
                    Dim Anchor As String = "#Anchor13"
                    URLAccess = "http://tutorhelp.example/tutors-pc13-the-explore-tab/" & Anchor
                Case 94 To 105  '94-105
                    Offset = 93
                    Index = Tutor_to_Run - Offset
                    If Index = 1 Or Index = 7 Then
                        Dim Anchor As String = ""
                        URLAccess = "http://tutorhelp.example/tutors-pc13-the-utilities-tab/" & Anchor
                    Else
                        Dim Anchor As String = "#Anchor" & Index
                        URLAccess = "http://tutorhelp.example/tutors-pc13-the-utilities-tab/" & Anchor
                    End If
                ' Ends at 112, one below the single case 113, so the two never compete for the
                ' same number.
                Case 106 To 112  '106-112
                    Offset = 105
                    Index = Tutor_to_Run - Offset
                    If Index = 1 Or Index = 5 Then
                        Dim Anchor As String = ""
                        URLAccess = "http://tutorhelp.example/tutors-pc13-setup-tab/" & Anchor
                    Else
                        Dim Anchor As String = "#Anchor" & Index
                        URLAccess = "http://tutorhelp.example/tutors-pc13-setup-tab/" & Anchor
                    End If
                ' The numbering jumps to 200 here; 205 gives Index 6 and #Anchor6, while 206 gives
                ' Index 7 and no anchor.
                Case 200 To 210  '200-210
                    Offset = 199
                    Index = Tutor_to_Run - Offset
                    If Index = 1 Or Index = 7 Then
                        Dim Anchor As String = ""
                        URLAccess = "http://tutorhelp.example/tutors-solterel-classroom-manager/" & Anchor
                    Else
                        Dim Anchor As String = "#Anchor" & Index
                        URLAccess = "http://tutorhelp.example/tutors-solterel-classroom-manager/" & Anchor
                    End If
                ' Ten steps with Index 6 anchorless; 229 gives Index 10 and #Anchor10.
                Case 220 To 229  '220-229
                    Offset = 219
                    Index = Tutor_to_Run - Offset
                    If Index = 1 Or Index = 6 Then
                        Dim Anchor As String = ""
                        URLAccess = "http://tutorhelp.example/tutors-solterel-asset-manager/" & Anchor
                    Else
                        Dim Anchor As String = "#Anchor" & Index
                        URLAccess = "http://tutorhelp.example/tutors-solterel-asset-manager/" & Anchor
                    End If

                ' Numbers that fall in no block, such as 50, 51, 114 to 199 or 211 to 219, leave
                ' URLAccess empty. Process.Start below then throws and the catch shows the
                ' message.
                Case Else
            End Select
            ' Process.Start receives only the address, so the program that opens it is chosen by
            ' the operating system's shell rather than by this code.
            Process.Start(URLAccess)

        Catch ex As Exception
            ' Any exception raised inside the Try, not just a failed launch, ends here with the
            ' same message and is not rethrown, so the caller is not told the launch failed.
            MsgBox("Unable to launch the Tutor using your browser, access www.tutorhelp.example manually then go to the Tutor page", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
        End Try
    End Sub
End Module
