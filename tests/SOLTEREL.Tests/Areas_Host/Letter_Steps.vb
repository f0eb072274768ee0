Imports SOLTEREL

''' <summary>
''' The Custom Letter Writer (main-menu entry 23): a letter typed with a merge field, saved under a name, a new
''' letter begun, the saved one reopened, then merged for two of three families, tagged in its Preview.
''' </summary>
Module Letter_Steps
    Private name As String

    ''' <summary>A menu item's click as the user gives it (the menu is not shown under Xvfb).</summary>
    Private Sub Click(item As ToolStripItem)
        GetType(ToolStripItem).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(item, {EventArgs.Empty})
    End Sub

    ''' <summary>Input: the letter's text before its merge field ([Primary_Adult_Name], from the field menu), then the name saved under.</summary>
    Public Sub Write(input As String())
        name = input(1)
        Dim form = Opened(Of Custom_Letter)()
        Dim letter = CType(form.Controls.Find("Custom_Text", True)(0), RichTextBox) ' the editor (a private field of the form)
        letter.Text = input(0)
        letter.SelectionStart = letter.Text.Length
        Click(form.ContextMenu_Images_Copy)
        Click(form.Custom_Save_Record)
        Pump(2)
        Say("SAVED " & form.Text)
        Click(form.ToolStripButton_New)
        Say("NEW '" & letter.Text & "'")
        Click(form.ToolStripButton_open)
        Pump(2)
        Say("OPENED " & form.Text & " | " & letter.Text)
        Click(form.ToolStripButton_preview)
        Pump(2)
        Say("PREVIEW CLOSED")
        Click(form.ToolStripButton_page_setup)
        Pump(2)
    End Sub

    ''' <summary>The letter's dialogs: the name typed and saved, the letter chosen and retrieved, Smith and Brown tagged and previewed.</summary>
    Public Function Answer(window As Form) As Boolean
        If TypeOf window Is Custom_Letter_Save Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Dim save = CType(window, Custom_Letter_Save)
                                                     save.File_name.Text = name
                                                     Registry_Steps.Press(save.btn_save)
                                                 End Sub))
        ElseIf TypeOf window Is Custom_Letter_Load_Document Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Dim load = CType(window, Custom_Letter_Load_Document)
                                                     Say("LETTERS " & String.Join("|", load.Available_Records.Items.Cast(Of Object)))
                                                     load.Available_Records.SelectedItem = name
                                                     Registry_Steps.Press(load.btn_Retrieve)
                                                 End Sub))
        ElseIf TypeOf window Is Custom_letter_page_Setup Then ' a margin box emptied, Close pressed, then Cancel
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Dim setup = CType(window, Custom_letter_page_Setup)
                                                     setup.m_top.Text = ""
                                                     Registry_Steps.Press(setup.Btn_Close)
                                                     Registry_Steps.Press(setup.Btn_Cancel)
                                                 End Sub))
        ElseIf TypeOf window Is Custom_Letter_Preview Then
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Dim preview = CType(window, Custom_Letter_Preview)
                                                     For Each family In {"Smith", "Brown"}.Where(Function(f) preview.Available_Members.FindString(f) >= 0) ' Green is left untagged
                                                         preview.Available_Members.SetItemChecked(preview.Available_Members.FindString(family), True)
                                                     Next
                                                     Registry_Steps.Press(preview.btn_preview_tag)
                                                     Registry_Steps.Press(preview.btn_Cancel)
                                                 End Sub))
        Else
            Return False
        End If
        Return True
    End Function
End Module
