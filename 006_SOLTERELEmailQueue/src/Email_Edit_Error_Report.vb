''' <summary>
''' Shows the saved error text for the email being edited and explains known send failures. On Load
''' it builds an .Err file name from Email_To_Edit, loads that file into RichTextBox1 as plain text,
''' and scans the text for known error phrases, showing one hint box for each phrase it finds. On
''' Shown the form stays on top unless Auto_Start_Send is nonzero. Closing defers disposal.
''' </summary>
Public Class Email_Edit_Error_Report

    Private Sub Email_Edit_Error_Report_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Disposed once ShowDialog has returned: Mono's modal loop still uses the form's handle after closing.
        BeginInvoke(New MethodInvoker(AddressOf Dispose))


    End Sub

    Public Sub New()
        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Email_Edit_Error_Report_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try

            ' The name keeps its length minus four characters before ".Err" is added, so an
            ' 11-character name keeps its first 7.
            Dim Error_File_Name As String = Left1(Email_To_Edit, Len(Email_To_Edit) - 4) & ".Err"
            ' With no error file the box stays empty and no hints appear.
            If System.IO.File.Exists(Email_To_Edit_Path & Error_File_Name) = True Then

                RichTextBox1.LoadFile(Email_To_Edit_Path & Error_File_Name, RichTextBoxStreamType.PlainText)
                ' The phrase checks are independent, so one error text can raise several message
                ' boxes in turn.
                If InStr(RichTextBox1.Text, "The requested name is valid, but no data of the requested type was found") > 0 Then
                    MsgBox("The error message received for this email was most likely caused by this computer not being able to access the internet or the email settings for SMTP server are setup incorrectly." & Carriage_R_D & "Please confirm that an active internet connection is available.", vbInformation, Pc)
                End If

                If InStr(RichTextBox1.Text, "No such host is known") > 0 Then
                    MsgBox("The error message received for this email was most likely caused by..." & Carriage_R_D & "1) The internet connection is not active on this computer" & Carriage_R_D & "2) The SMTP Server name in the email setup area is incorrect", vbInformation, Pc)
                End If

                If InStr(RichTextBox1.Text, "The requested name is valid and was found in the database, but it does not have") > 0 Then
                    MsgBox("The error message received for this email was most likely caused by..." & Carriage_R_D & "1) The internet connection is not active on this computer" & Carriage_R_D & "2) The SMTP Server name in the email setup area is incorrect", vbInformation, Pc)
                End If
                ' This matches "501" anywhere in the text, including inside longer numbers.
                If InStr(RichTextBox1.Text, "501") > 0 Then
                    MsgBox("This error could have been caused because you have a firewall program not allowing Pastoral Care through", vbInformation, Pc)
                End If
            End If

        Catch ex As Exception
            ' Any failure while reading or scanning is passed to err, and the form still opens.
            Dim Dont_Care_String As String = "" : err("Email Edit Error Report ", ex, Dont_Care_String, 0)
        End Try


    End Sub

    Private Sub Email_Edit_Error_Report_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' The form is kept on top only when no automatic send is running.
        If Auto_Start_Send = 0 Then
            Me.TopMost = True
        End If

    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
End Class
