Imports SOLTEREL

''' <summary>The Email Signature Designer (main-menu entry 48), worked after 002's start.</summary>
Module Signature_Steps
    Private name As String

    ''' <summary>
    ''' The designer: the signature text (job line 3) typed and saved, the name dialog first left empty (refused), then
    ''' given the name (line 2); the designer closed. The Email Manager's Signature button then sets it as the default
    ''' (chosen in the list), and the Email Manager job (lines 4-6: subject, text, attachment) queues the emails.
    ''' </summary>
    Public Sub Design(job As String())
        name = job(2)
        Dim designer = Opened(Of Email_Signature_Designer)()
        designer.Email_Text.Text = job(3)
        Press(designer, "Tool_Save_Record_Click_1")
        Say("SAVED " & String.Join("|", IO.Directory.GetFiles(Email_Signature_Path, "*.Eso").Select(Function(f) IO.Path.GetFileName(f))) & " | " & designer.Text)
        designer.Close()
        Pump(3)
        Messages_Steps.Menu_Entry(11)
        Pump(10)
        Press(Opened(Of A_Main_Email_control)(), "ToolStripButton_Sign_Off_Click")
        Say("DEFAULT " & Default_Signature)
        Email_Steps.Manager({job(0), job(1), job(4), job(5), job(6)})
    End Sub

    Private Sub Press(form As Form, handler As String)
        Click(form, handler)
        Pump(3)
    End Sub

    ''' <summary>A button's handler run as a click runs it: its dialog's own loop goes on once it returns (no pumping inside).</summary>
    Private Sub Click(form As Form, handler As String)
        form.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(form, {form, EventArgs.Empty})
    End Sub

    ''' <summary>The name dialog: Save pressed with no name (refused), then with the name; the default's list: the name chosen, Activate.</summary>
    Public Function Answer(window As Form) As Boolean
        If name Is Nothing Then Return False
        Dim field = Function(control As String) window.Controls.Find(control, True)(0)
        If TypeOf window Is Email_Save Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Press(window, "btn_group_edit_Click")
                                                     field("File_Name").Text = name
                                                     Click(window, "btn_group_edit_Click")
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is Set_Dafault Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     CType(field("Available_Records"), ListBox).SelectedItem = name
                                                     Click(window, "btn_Retrieve_Click")
                                                 End Sub))
            Return True
        End If
        Return False
    End Function
End Module
