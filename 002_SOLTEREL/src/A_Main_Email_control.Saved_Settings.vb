' Stores the email form's options between sessions in a text file with one value per line, and
' restores them. The same file path is shared by all of these methods. save_Email_settings uses
' Find_load_Order to turn the Order list into digit strings, then writes those strings and the
' control states. Load_Email_settings reads the lines back in that same order and passes the first
' two to Load_List_Order, which rebuilds the list. Closing the form saves the settings and
' disposes the related forms.
Imports System.Data.OleDb
Imports System.IO
Imports CustomUtilities
Imports GrapeCity.ActiveReports
Imports SOLTEREL.Help_Setup
Imports PCLibrary.PCLibrary

Partial Public Class A_Main_Email_control
    Inherits System.Windows.Forms.Form

    Private WithEvents mnuTable_Properties As ToolStripMenuItem
    Private WithEvents Email_List2 As DataGridView
    Dim trackingForm = New email_Tracking_Control
    Dim userdic3 = New TXTextControl.Proofing.UserDictionary

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the controls are created and Scale_Mode_Rescale_Set runs
    ''' after, so both calls must stay on either side of InitializeComponent.
    ''' </summary>
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Expected layout: order digits, active flags, four "True"/other flags, two indices, then two
    ''' more flags. If either of the first two lines is empty, the method exits before changing any
    ''' control. Because of On Error Resume Next, a failing line is skipped and the next one still
    ''' runs.
    ''' </summary>
    Private Sub Load_Email_settings()
        On Error Resume Next
        If File.Exists(local_setting_path & "Email_Setup.dat") Then
            Dim list_order As String
            Dim list_active As String

            Dim My_StreamReader As New System.IO.StreamReader(local_setting_path & "Email_Setup.dat")

            list_order = My_StreamReader.ReadLine
            list_active = My_StreamReader.ReadLine
            If Len(list_order) = 0 Or Len(list_active) = 0 Then
                My_StreamReader.Close()
                My_StreamReader.Dispose()
                Exit Sub
            End If

            If My_StreamReader.ReadLine = "True" Then
                Hidden_Email.Checked = True
            Else
                Hidden_Email.Checked = False
            End If

            If My_StreamReader.ReadLine = "True" Then
                Other_Surname.Checked = True
            Else
                Other_Surname.Checked = False
            End If

            If My_StreamReader.ReadLine = "True" Then
                No_Email_address.Checked = True
            Else
                No_Email_address.Checked = False
            End If

            ' Any value other than "True" checks mode_individual rather than unchecking
            ' Mode_Family.
            If My_StreamReader.ReadLine = "True" Then
                Mode_Family.Checked = True
            Else
                mode_individual.Checked = True
            End If

            ' Val returns 0 for text that is not numeric, so a bad or missing line selects the
            ' first item. For example, "2" selects the third item.
            Send_Method.SelectedIndex = Val(My_StreamReader.ReadLine)
            Email_Priotity.SelectedIndex = Val(My_StreamReader.ReadLine)

            If My_StreamReader.ReadLine = "True" Then
                ReadReceipt.Checked = True
            Else
                ReadReceipt.Checked = False
            End If

            If My_StreamReader.ReadLine = "True" Then
                Duplicate_Email.Checked = True
            Else
                Duplicate_Email.Checked = False
            End If

            My_StreamReader.Close()
            My_StreamReader.Dispose()
            ' The Order list is only rebuilt after every field line has been read and the reader
            ' has been closed.
            Load_List_Order(list_order, list_active)
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Each of the first three characters of list_order adds one entry: "312" gives Business,
    ''' Personal, Family. Characters other than 1–3, or a shorter string, add nothing, so Order can
    ''' end up with fewer than three items.
    ''' </summary>
    Private Sub Load_List_Order(list_order As String, list_active As String)
        On Error Resume Next
        Order.Items.Clear()
        For i = 1 To 3
            Dim Value = Mid(list_order, i, 1)
            If Value = "1" Then
                ListBuild(Order, "Personal Email", 0)
            End If
            If Value = "2" Then
                ListBuild(Order, "Family Email", 1)
            End If
            If Value = "3" Then
                ListBuild(Order, "Business Email", 2)
            End If
        Next i

        ' Character i+1 of list_active sets the check on item i. "101" checks the first and third
        ' items, and any missing character leaves its item unchecked.
        For list_total As Integer = 0 To Order.Items.Count - 1

            Dim Value = Mid(list_active, list_total + 1, 1)

            If Value = "1" Then
                Order.SetItemChecked(list_total, True)
            Else
                Order.SetItemChecked(list_total, False)
            End If
        Next list_total
    End Sub

    ''' <summary>
    ''' Checking the box creates a marker file containing "Active" if it does not exist. Unchecking
    ''' it deletes the marker and the saved settings, so the next load finds no file and keeps the
    ''' defaults.
    ''' </summary>
    Private Sub Remember_settings_CheckedChanged(sender As Object, e As EventArgs) Handles Remember_settings.CheckedChanged
        On Error Resume Next
        If Remember_settings.Checked = True Then
            If Not File.Exists(local_setting_path & "Email_Setup_Remember.dat") Then
                Dim My_StreamWriter = New StreamWriter(local_setting_path & "Email_Setup_Remember.dat")
                My_StreamWriter.Write("Active")
                My_StreamWriter.Close()
                My_StreamWriter.Dispose()
            End If
        Else
            If File.Exists(local_setting_path & "Email_Setup_Remember.dat") Then
                File.Delete(local_setting_path & "Email_Setup_Remember.dat")
            End If
            If File.Exists(local_setting_path & "Email_Setup.dat") Then
                File.Delete(local_setting_path & "Email_Setup.dat")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends to the ByRef strings it is given, so callers must pass them in empty. Str puts a
    ''' leading space before positive numbers, which Trim removes. For example, items built with 2
    ''' then 0 give "31".
    ''' </summary>
    Private Sub Find_load_Order(ByRef list_order As String, ByRef list_active As String)
        On Error Resume Next
        For total_lists = 0 To Order.Items.Count - 1
            list_order = list_order & Trim(Str(ListItemD(Order, total_lists) + 1))
            If Order.GetItemChecked(total_lists) = True Then
                list_active = list_active & "1"
            Else
                list_active = list_active & "0"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes only while Remember_settings is checked. The old file is deleted first, and the line
    ''' order must match what Load_Email_settings reads. Booleans are written as "True"/"False",
    ''' which is the text the loader compares against.
    ''' </summary>
    Private Sub save_Email_settings()
        If Remember_settings.Checked Then
            On Error Resume Next
            If File.Exists(local_setting_path & "Email_Setup.dat") Then
                File.Delete(local_setting_path & "Email_Setup.dat")
            End If

            Dim list_order As String = ""
            Dim list_active As String = ""

            Find_load_Order(list_order, list_active)

            Dim My_StreamWriter = New StreamWriter(local_setting_path & "Email_Setup.dat")
            My_StreamWriter.WriteLine(list_order)
            My_StreamWriter.WriteLine(list_active)

            My_StreamWriter.WriteLine(Hidden_Email.Checked)
            My_StreamWriter.WriteLine(Other_Surname.Checked)
            My_StreamWriter.WriteLine(No_Email_address.Checked)
            My_StreamWriter.WriteLine(Mode_Family.Checked)

            My_StreamWriter.WriteLine(Send_Method.SelectedIndex)
            My_StreamWriter.WriteLine(Email_Priotity.SelectedIndex)

            My_StreamWriter.WriteLine(ReadReceipt.Checked)
            My_StreamWriter.WriteLine(Duplicate_Email.Checked)
            My_StreamWriter.Close()
            My_StreamWriter.Dispose()
        End If
    End Sub
    Private Sub A_Main_Email_control_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No cancels the close before anything is saved or disposed.
        If email_Sent = True Then
            If MsgBox("You have loaded people into the email program without having sent an email." & Carriage_R_D & "Are you sure that you wish to exit the email program?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        save_Email_settings()
        Format_Enable_Family_Position = 0
        Exchange_Prayer_Active = 0
        unload_attachment_files()
        email_Tracking_Control.Dispose()
        Email_CC_Control.Dispose()
        Exchange_Prayer_Setup.Dispose()
        Return_To_Main_Menu(Me)
    End Sub
    ''' <summary>
    ''' On Error Resume Next lets the remaining disposals run even if an earlier one fails.
    ''' </summary>
    Public Sub unload_attachment_files()
        On Error Resume Next
        Email_Export_Attachment = 0
        Access_Form_Page.Dispose()
        Access_Form_Sort.Dispose()
        Pre_Flight_Manual_Report_Date_Filter.Dispose()
        Pre_Flight_Manual_Report.Dispose()
        Email_Hidden_Fields.Dispose()
    End Sub

    ''' <summary>
    ''' The grid is unbound first, because clearing rows of a data-bound DataGridView raises an
    ''' error.
    ''' </summary>
    Public Sub Clear_Table()
        On Error Resume Next
        Email_List.DataBindings.Clear()
        Email_List.DataSource = Nothing
        Email_List.DataMember = Nothing
        Email_List.Rows.Clear()
        Email_List.Columns.Clear()
        Global_Table.Columns.Clear()
    End Sub

    Private Sub A_Main_Email_control_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Tag)
    End Sub

    ''' <summary>
    ''' The error folder is counted only when the send folder has no .Qml files. A file in either
    ''' folder shows the active queue icon.
    ''' </summary>
    Public Sub Check_for_Queue_files()
        Dim pending_E_mails_count As Integer = 0
        pending_E_mails_count = CountFiles(Email_To_Send_Path, "*.Qml")
        If pending_E_mails_count = 0 Then pending_E_mails_count = CountFiles(Email_Error_Send_Path, "*.Qml")
        If pending_E_mails_count > 0 Then
            ToolStripButton_Queue.Image = My.Resources.Queue_Active
        Else
            ToolStripButton_Queue.Image = My.Resources.Queue_None
        End If
    End Sub
End Class
