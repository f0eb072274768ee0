' Saves the SMS form's phone-order list and option checkboxes to SMS_Setup.dat in the local
' settings folder, and restores them from it. save_sms_settings writes six lines: the item codes,
' their checked flags, then four Booleans. Load_SMS_settings reads them back in that same order
' before Load_List_Order rebuilds the Order list. Saving happens only while Remember_settings is
' checked, and unchecking it deletes both settings files. The form-closing handler saves before
' disposing the child forms.
Imports System.IO
Partial Public Class A_Main_Sms_Control
    Inherits System.Windows.Forms.Form

    Private Sub Load_SMS_settings()

        On Error Resume Next

        Dim list_order As String
        Dim list_active As String

        If File.Exists(local_setting_path & "SMS_Setup.dat") = True Then
            Dim SW3 As New StreamReader(local_setting_path & "SMS_Setup.dat")
            list_order = SW3.ReadLine
            list_active = SW3.ReadLine
            ' A missing or empty order or flag line leaves every checkbox unchanged and the list
            ' unbuilt.
            If Len(list_order) = 0 Or Len(list_active) = 0 Then
                SW3.Close()
                SW3.Dispose()
                Exit Sub
            End If
            If SW3.ReadLine = "True" Then
                Hidden_Sms.Checked = True
            Else
                Hidden_Sms.Checked = False
            End If
            If SW3.ReadLine = "True" Then
                Other_Surname.Checked = True
            Else
                Other_Surname.Checked = False
            End If
            If SW3.ReadLine = "True" Then
                No_Phone_number.Checked = True
            Else
                No_Phone_number.Checked = False
            End If
            ' A line other than "True" checks mode_individual rather than unchecking Mode_Family.
            If SW3.ReadLine = "True" Then
                Mode_Family.Checked = True
            Else
                mode_individual.Checked = True
            End If
            SW3.Close()
            SW3.Dispose()

            Load_List_Order(list_order, list_active)
        End If

    End Sub

    Private Sub Load_List_Order(ByVal list_order As String, ByVal list_active As String)

        On Error Resume Next

        Dim counter As Integer
        Dim code As String

        Dim code_detail As String

        Order.Items.Clear()
        ' Items are added in the order their digits appear, so "312" gives Family Phone, Personal
        ' Mobile, Family Mobile. Mid$ past the string's end returns "", so a shorter string adds
        ' fewer items. A repeated digit adds that item twice.
        For counter = 1 To 6
            code = Mid$(list_order, counter, 1)
            If code = "1" Then CommonClass.ListBuild(Order, "Personal Mobile", 0)
            If code = "2" Then CommonClass.ListBuild(Order, "Family Mobile", 1)
            If code = "3" Then CommonClass.ListBuild(Order, "Family Phone", 2)
            If code = "4" Then CommonClass.ListBuild(Order, "Family Fax", 3)
            If code = "5" Then CommonClass.ListBuild(Order, "Business Phone", 4)
            If code = "6" Then CommonClass.ListBuild(Order, "Business Fax", 5)
        Next

        For counter = 0 To Order.Items.Count - 1
            ' The flags follow list position, not code. Order "21" with active "10" checks Family
            ' Mobile and leaves Personal Mobile unchecked.
            code_detail = Mid$(list_active, counter + 1, 1)
            If code_detail = "1" Then
                Order.SetItemChecked(counter, True)
            Else
                Order.SetItemChecked(counter, False)
            End If
        Next

    End Sub

    Private Sub Remember_settings_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Remember_settings.CheckedChanged

        On Error Resume Next

        If Remember_settings.Checked = True Then
            ' The marker is written only when absent, so an existing one is left untouched.
            If File.Exists(local_setting_path & "SMS_Setup_Remember.dat") = False Then
                Dim SW As New StreamWriter(local_setting_path & "SMS_Setup_Remember.dat")
                SW.Write("Active")
                SW.Close()
                SW.Dispose()
            End If
        Else
            If File.Exists(local_setting_path & "SMS_Setup_Remember.dat") = True Then
                File.Delete(local_setting_path & "SMS_Setup_Remember.dat")
            End If
            ' Unchecking also discards the saved layout, so the next load keeps the form's
            ' defaults.
            If File.Exists(local_setting_path & "SMS_Setup.dat") = True Then
                File.Delete(local_setting_path & "SMS_Setup.dat")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Both strings are appended to, so callers must pass them in empty.
    ''' </summary>
    Private Sub Find_load_Order(ByRef list_order As String, ByRef list_active As String)

        On Error Resume Next

        Dim counter As Integer
        For counter = 0 To Order.Items.Count - 1
            ' Adding one turns the stored value back into the digit Load_List_Order reads. A value
            ' of 2 gives "3" (Family Phone), and Trim strips the leading space that Str gives
            ' positive numbers.
            list_order = list_order & Trim(Str(CommonClass.ListItemD(Order, counter) + 1))
            If Order.GetItemChecked(counter) = True Then
                list_active = list_active & "1"
            Else
                list_active = list_active & "0"
            End If
        Next

    End Sub

    Private Sub save_sms_settings()

        ' This returns before error suppression is switched on, so nothing is deleted or written
        ' while remembering is off.
        If Remember_settings.Checked = False Then Exit Sub

        On Error Resume Next
        If File.Exists(local_setting_path & "SMS_Setup.dat") = True Then
            File.Delete(local_setting_path & "SMS_Setup.dat")
        End If
        Dim list_order As String = ""
        Dim list_active As String = ""
        Find_load_Order(list_order, list_active)
        Dim SW As New StreamWriter(local_setting_path & "SMS_Setup.dat")
        SW.WriteLine(list_order)
        SW.WriteLine(list_active)
        ' Booleans are written as "True" or "False", matching the "True" comparison on load. These
        ' lines must keep the order the loader reads them in.
        SW.WriteLine(Hidden_Sms.Checked)
        SW.WriteLine(Other_Surname.Checked)
        SW.WriteLine(No_Phone_number.Checked)
        SW.WriteLine(Mode_Family.Checked)
        SW.Close()
        SW.Dispose()

    End Sub

    Private Sub A_Main_Sms_Control_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If sms_Sent = -1 Then
            Dim response As Windows.Forms.DialogResult
            response = MsgBox("You have loaded people into the Sms program without having sent an SMS." & Carriage_R_D & "Are you sure that you wish to exit the Sms program?", vbQuestion + vbYesNo, Pc)
            ' Answering No cancels the close before saving, so the settings file is left as it
            ' was.
            If response = vbNo Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        save_sms_settings()

        Sms_Birthdate.Dispose()
        Sms_Tracking_Control.Dispose()
        Return_To_Main_Menu(Me)

    End Sub

    Private Sub Main_Menu_Group_Email_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        LoadHelpKey(e, Tag)

    End Sub

    Public Sub Clear_Table()
        On Error Resume Next
        ' The grid is detached from its data source before Rows.Clear, as the e-mail form does.
        Sms_List.DataBindings.Clear()
        Sms_List.DataSource = Nothing
        Sms_List.DataMember = Nothing
        Sms_List.Rows.Clear()
        Sms_List.Columns.Clear()
        Global_Table.Columns.Clear()
    End Sub

    Public Sub Check_for_Queue_files()

        Dim count As Integer

        ' The error folder is counted only when the send folder holds no .Qsm files. A file in
        ' either folder shows the active queue icon.
        count = CountFiles(Sms_To_Send_Path, "*.Qsm")
        If count = 0 Then
            count = CountFiles(Sms_Error_Send_Path, "*.Qsm")
        End If

        If count > 0 Then
            ToolStripButton_Queue.Image = My.Resources.Queue_Active
        Else
            ToolStripButton_Queue.Image = My.Resources.Queue_None
        End If

    End Sub

    Private Table1 As New System.Data.DataTable()
    Private trackingForm = New Sms_Tracking_Control

    Public Sub New()
        ' The auto scale mode is set before the designer controls are created, and the rescale is
        ' applied after them.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

End Class
