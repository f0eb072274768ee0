Imports SOLTEREL

''' <summary>
''' Cloud mode. The start's Cloud option is answered Cloud (Cloud_Load then unpacks the church office's files and
''' closes itself). Entry 2's family search finds job line 3 and opens that family (Open pressed first with none chosen).
''' Job "sync": line 4 is the member added to the family, line 5 a folder of files that the office publishes meanwhile
''' (copied into the Cloud folder as Dropbox brings them), each line after the answer to the prompt of one press of the
''' toolbar's Sync Now. Job "synced": prints the family opened.
''' </summary>
Module Cloud_Steps
    Private ReadOnly Property Job As String()
        Get
            Return CType(GetType(Areas_Host).GetField("job", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), String())
        End Get
    End Property
    Private presses As Integer

    Public Function Answer(window As Form) As Boolean
        If Job.ElementAtOrDefault(1) <> "sync" AndAlso Job.ElementAtOrDefault(1) <> "synced" AndAlso Job.ElementAtOrDefault(1) <> "cloud files" AndAlso Job.ElementAtOrDefault(1) <> "cloud asset alerts" Then Return False
        If TypeOf window Is Cloud_Load OrElse TypeOf window Is Cloud_Upload_Sync Then Return True ' they close themselves when done
        If TypeOf window Is Cloud_Option Then
            window.BeginInvoke(New MethodInvoker(AddressOf CType(window, Cloud_Option).btn_Cloud.PerformClick))
            Return True
        End If
        If TypeOf window Is Editor_Search Then
            Dim search = CType(window, Editor_Search)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     search.Available_Members.SelectedIndex = -1
                                                     search.btn_address_open.PerformClick() ' nothing chosen yet
                                                     search.Find.Text = Job(2)
                                                     search.btn_search.PerformClick()
                                                     search.btn_address_open.PerformClick()
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is Cloud_Sync_Info Then ' the items waiting to be sent printed, then Close
            Dim grid = CType(window.Controls.Find("Sync_data", True)(0), DataGridView)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Say("WAITING " & String.Join("|", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value)))
                                                     Click_On(CType(window, Cloud_Sync_Info).Btn_Close)
                                                 End Sub))
            Return True
        End If
        If removing AndAlso TypeOf window Is Asset_Alerts_Configure Then ' each alert clicked, Remove, Yes to its prompt; Close
            Dim alerts = CType(window, Asset_Alerts_Configure)
            removing = False
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Reply = "Yes"
                                                     Do While alerts.Active_Alerts.Rows.Count > 0
                                                         alerts.Active_Alerts.CurrentCell = alerts.Active_Alerts.Rows(0).Cells(0)
                                                         Click_On(alerts.Active_Alerts)
                                                         Click_On(alerts.btn_remove)
                                                     Loop
                                                     Click_On(alerts.btn_close)
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is Message_Update_Needed_On_Line Then
            Dim prompt = CType(window, Message_Update_Needed_On_Line)
            Dim reply As String = Job(4 + presses)
            Say("SYNC PROMPT answered " & reply)
            window.BeginInvoke(New MethodInvoker(AddressOf If(reply = "Yes", prompt.Btn_Yes, prompt.Btn_No).PerformClick))
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The family opened in the Editor gets a new member (a new person: a new id in Cloud mode) and is saved and closed;
    ''' the office's new files arrive; then Sync Now is pressed once per answer.
    ''' </summary>
    Public Sub Sync()
        Synced()
        Dim editor As Editor = Opened(Of Editor)()
        editor.Adult_list.SelectedIndex = -1 ' a new person, not a new name for the one chosen
        editor.Child_list.SelectedIndex = -1
        editor.Enter_Name.Text = Job(3)
        GetType(Editor).GetMethod("Enter_Name_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(editor, {editor.Enter_Name, New KeyEventArgs(Keys.Enter)})
        Pump(3)
        editor.Tool_Save.PerformClick()
        Pump(5)
        editor.Tool_Close.PerformClick()
        Pump(5)
        Say("NEW ID " & IO.File.Exists(Local_Path & "Cloud\Church" & Cloud_church_pos & "\New_Id_Active.Dat"))
        For Each published In IO.Directory.GetFiles(Job(4))
            IO.File.Copy(published, Drop_Box_folder & IO.Path.GetFileName(published), True)
        Next
        For presses = 1 To Job.Length - 5
            Say("SYNC NOW " & presses)
            Global.SOLTEREL.My.MyProject.Forms.MainMenu.Cloud_Syn_Now.PerformClick()
            Pump(5)
        Next
    End Sub

    ''' <summary>
    ''' Job "cloud files": the family closed, a financial date note waiting to be sent (named as Finance names its date notes),
    ''' the toolbar's list of items waiting opened (Answer); then the address book's first family emailed and that
    ''' email saved as a template under job line 4 (Email_Steps).
    ''' </summary>
    Public Sub Files()
        Synced()
        Opened(Of Editor)().Tool_Close.PerformClick()
        Pump(5)
        IO.File.WriteAllText(Cloud_File_Finance_Edit_Notes("20270103"), "")
        Click_On(Global.SOLTEREL.My.MyProject.Forms.MainMenu.Cloud_DB)
        Pump(3)
        Email_Steps.Template = Job(3)
        Email_Steps.Address_Email()
    End Sub

    Private removing As Boolean

    ''' <summary>
    ''' Job "cloud asset alerts": in the Asset Manager, the alert of line 3 (category|days) added (Alert_Steps.Asset_Alerts); then
    ''' Alerts opened again and every alert removed (Answer); the session's asset alerts file printed.
    ''' </summary>
    Public Sub Asset_Alerts()
        Alert_Steps.Asset_Alerts({Job(2)})
        removing = True
        Opened(Of A_Assets)().ToolStripButton_Alerts.PerformClick()
        Pump(5)
        Say("ALF " & String.Join("|", IO.File.ReadAllLines(Cloud_Asset.Cloud_File_Asset_Alerts())).Replace(ChrW(9786), ":"))
    End Sub

    ''' <summary>Prints the mode, the church loaded and the family open in the Editor (surname|adults|children).</summary>
    Public Sub Synced()
        Dim editor As Editor = Opened(Of Editor)()
        Say("CLOUD " & Cloud_Active & " " & Church_DB_Name & " | " & editor.Surname.Text & "|" & String.Join(",", editor.Adult_list.Items.Cast(Of Object)) &
            "|" & String.Join(",", editor.Child_list.Items.Cast(Of Object)))
    End Sub
End Module
