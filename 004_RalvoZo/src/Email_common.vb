''' <summary>
''' Email helpers for a TX Text Control editor: they check address format, colour links, pick
''' colours with saved custom colours, and load a stored message into the editor.
''' HighlightHyperlinks hands each link to ShowLink, which moves the editor's selection over the
''' link to restyle it, so the caller's selection has to be restored afterwards.
''' Set_TextControl_Colour reads up to 16 custom colours from Colour_Settings.dat under
''' local_setting_path before it shows a colour dialog. It writes the dialog's custom colours back
''' after the dialog closes.
''' </summary>
Module Email_common
    Public Function Test_Email_Format(ByVal email As String, Optional sw As Integer = 0) As Integer

        ' Lowercasing and removing underscores before matching means underscores pass anywhere and
        ' letter case never causes a rejection.
        email = LCase$(email)

        If InStr(email, "_") > 0 Then email = email.Replace("_", "")

        Dim regex As String = "^(?("")(""[^""]+?""@)|(([0-9a-z]((\.(?!\.))|[-!#\$%&'\*\+/=\?\^`\{\}\|~\w])*)(?<=[0-9a-z])@))(?(\[)(\[(\d{1,3}\.){3}\d{1,3}\])|(([0-9a-z][-\w]*[0-9a-z]*\.)+[a-z0-9]{2,24}))$"
        If System.Text.RegularExpressions.Regex.IsMatch(email, regex) = False Then

            ' Returns 0 for a bad address and -1 (the Visual Basic True value) for a good one; any
            ' sw other than 0 suppresses the message box.
            If sw = 0 Then MsgBox("The email Address entered is not in a email format, please enter a correct email address", MsgBoxStyle.Information, Pc)
            Return 0

        End If

        Return -1

    End Function

    Public Sub HighlightHyperlinks(ByVal tx As TXTextControl.TextControl, ByVal Highlight As Boolean)
        Dim PreviousStart As Integer = tx.Selection.Start
        Dim PreviousLength As Integer = tx.Selection.Length
        For Each Link As TXTextControl.HypertextLink In tx.HypertextLinks
            ShowLink(tx, Link, Highlight)
        Next

        For Each Link As TXTextControl.DocumentLink In tx.DocumentLinks
            ShowLink(tx, Link, Highlight)
        Next

        ' Restores the caller's selection and, when nothing is selected, sets the caret to plain
        ' black with no underline, so the last link's styling does not carry over to typed text.
        tx.Selection.Start = PreviousStart
        tx.Selection.Length = PreviousLength
        If PreviousLength = 0 Then
            tx.Selection.Underline = TXTextControl.FontUnderlineStyle.None
            tx.Selection.ForeColor = Color.Black
        End If
    End Sub

    Public Sub ShowLink(ByVal tx As TXTextControl.TextControl, ByVal Link As TXTextControl.TextField, ByVal Highlight As Boolean)
        ' The field's start is one-based and the selection's start is zero-based, hence the minus
        ' one. The styling follows the shared Hyper_link_view: -1 gives blue underlined links, and
        ' any other value gives plain black.
        tx.Selection.Start = Link.Start - 1
        tx.Selection.Length = Link.Length
        If Hyper_link_view = -1 Then
            tx.Selection.ForeColor = Color.Blue
            tx.Selection.Underline = TXTextControl.FontUnderlineStyle.Single
        Else
            tx.Selection.ForeColor = Color.Black
            tx.Selection.Underline = TXTextControl.FontUnderlineStyle.None
        End If

    End Sub

    Public Sub Set_TextControl_Colour(ByVal TX As TXTextControl.TextControl, ByVal typ As Integer)

        Dim i As Integer
        Dim val As Integer
        Dim custom_color As Object

        Dim cc(15) As Integer

        Try
            If IO.File.Exists(local_setting_path & "Colour_Settings.dat") Then

                Dim creadr As New IO.StreamReader(local_setting_path & "Colour_Settings.dat")
                i = 0
                ' val becomes -1 only once the file exists, so saved colours go into the dialog
                ' only then. A short file leaves the remaining entries at 0, and an unreadable
                ' line ends the read through the Catch.
                val = -1
                Do Until creadr.Peek = -1
                    cc(i) = CInt(creadr.ReadLine)
                    i = i + 1
                    If i = 16 Then Exit Do
                Loop

                creadr.Close()
                creadr.Dispose()

            End If
        Catch ex As Exception
        End Try

        Dim ColorList As New List(Of Integer)

        Dim objColorDialog As Object
        objColorDialog = New System.Windows.Forms.ColorDialog()

        Select Case typ
            Case 0 'change forecolor

                If val = -1 Then objColorDialog.CustomColors = cc

                objColorDialog.Color = TX.Selection.ForeColor
                If objColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    TX.Selection.ForeColor = objColorDialog.Color

                End If

            Case 1 'change text backcolor

                objColorDialog = New System.Windows.Forms.ColorDialog()
                If val = -1 Then objColorDialog.CustomColors = cc
                objColorDialog.Color = TX.Selection.TextBackColor
100:            Do While objColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK

                    ' Reopens the dialog until a non-black colour is picked or the user cancels.
                    ' Packed channel values are compared instead of Color objects, so a black
                    ' picked in the dialog matches Color.Black whatever way each was created.
                    If Email_common.ColorToBGR(objColorDialog.Color) <> Email_common.ColorToBGR(Color.Black) Then
                        TX.Selection.TextBackColor = objColorDialog.Color
                        Exit Do
                    Else
                        MsgBox("Black is a reserved colour for text and cannot be used as a background colour, please choose another background colour.", MsgBoxStyle.Information, Pc)
                    End If

                Loop

            Case 2 'change backcolor
                objColorDialog = New System.Windows.Forms.ColorDialog()

                If val = -1 Then objColorDialog.CustomColors = cc

                objColorDialog.Color = TX.BackColor

                If objColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    TX.BackColor = objColorDialog.Color

                End If

        End Select
        Try
            ' Runs after every call, whatever the user chose, and writes one value per line so the
            ' read at the top finds them next time.
            custom_color = objColorDialog.CustomColors

            Dim creadr As New IO.StreamWriter(local_setting_path & "Colour_Settings.dat")

            Dim w As Integer = UBound(custom_color)

            For i = 0 To w
                creadr.WriteLine(custom_color(i))
            Next

            creadr.Close()
            creadr.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    Private Function ColorToBGR(ByVal color As Color) As Integer

        ' Packs the channels as blue, green, red and ignores alpha; for example RGB(255, 0, 0)
        ' gives 255 and RGB(0, 0, 255) gives 16711680.
        Return color.B * 65536 + color.G * 256 + color.R

    End Function

    Public Sub Load_In_Email(ByVal TX As TXTextControl.TextControl, ByVal load_pth As String, ByRef subjct As String, ByVal pth As String)

        ' Empties pth first so files from an earlier message do not mix with this one. pth must
        ' end with a path separator because file names are appended to it directly.
        Common_All.RemoveFiles(pth, "*.*")

        MailBee.Global.LicenseKey = Mailbee_license

        Dim load_mesg As New MailBee.Mime.MailMessage
        load_mesg.LoadMessage(load_pth)

        load_mesg.Parser.WorkingFolder = pth
        Using myStream As New IO.StreamWriter(pth & "Retreive.html", False)
            'loading the Html content of a MailMessage and saving its related files to the specified folder

            myStream.Write(load_mesg.GetHtmlAndSaveRelatedFiles(pth, MailBee.Mime.VirtualMappingType.NonVirtual, MailBee.Mime.MessageFolderBehavior.CreateAlways))
            myStream.Close()
        End Using

        Dim smtp As New MailBee.SmtpMail.Smtp

        ' The subject comes from a second load of the same file through an Smtp object and is
        ' returned through the ByRef subjct.
        smtp.Message.LoadMessage(load_pth)

        subjct = smtp.Message.Subject

        TX.Load(pth & "Retreive.html", TXTextControl.StreamType.HTMLFormat)
        Dim html As String = ""
        TX.Save(html, TXTextControl.StringStreamType.HTMLFormat)

    End Sub

End Module
