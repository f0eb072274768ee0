''' <summary>
''' Lets the user pick one of the saved signature documents (the "*.Eso" files under
''' Email_Signature_Path) as the default, with a preview, or clear the current default. Where the
''' choice is stored depends on security_mode. When it is -1, the form writes the tbl_security row
''' keyed by Security_Mode_Signature_Postion by calling DB_Family_Edit_Single's OpenSE, EditSE and
''' SaveSE in that order, and refreshes the cloud setup when Cloud_Active is -1. Otherwise it writes
''' or deletes a local Email_Signature.dat file. Both paths update the shared Default_Signature,
''' which Load reads to preselect the current default.
''' </summary>
Public Class Set_Dafault


    ''' <summary>
    ''' Every way of closing passes through here, including Cancel, Retrieve and Deactivate.
    ''' </summary>
    Private Sub Email_Retrieve_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Public Sub New()
        ' Scaling is split around InitializeComponent, with one call before the controls are built
        ' and one after, so keep this order.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Set_Dafault_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub


    Private Sub Email_Retrieve_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            'If no records available
            Common_File.Load_File_Names(Available_Records, Email_Signature_Path, "*.Eso")
            ' With no signature files, Retrieve stays disabled, and Shown then explains how to
            ' create one.
            If Available_Records.Items.Count = 0 Then
                btn_Retrieve.Enabled = False
            End If
            'Check for default
            If Len(Default_Signature) > 0 Then
                btn_Deactivate.Enabled = True
                Default_Label.Text = "Current Default Signature = " & Default_Signature
                ' Matching compares the item text with the stored name. If Default_Signature is
                ' "Main" and the list holds "Home" and "Main", index 1 is selected. If no item
                ' matches, nothing is selected but the label still shows the name.
                For ctr As Integer = 0 To Available_Records.Items.Count - 1
                    If Available_Records.Items.Item(ctr).ToString = Default_Signature Then
                        Available_Records.SelectedIndex = ctr
                        ' Setting SelectedIndex above fires SelectedIndexChanged, which loads the
                        ' preview and re-enables Retrieve, so the button must be disabled after
                        ' the selection and not before it.
                        btn_Retrieve.Enabled = False
                        Exit For
                    End If
                Next
            Else
                btn_Deactivate.Enabled = False
                Default_Label.Text = ""
            End If

        Catch ex As Exception
            Dim error_text As String = ""
            Call Error_Control.err("Email Signature Retrieve load event", ex, error_text, 0)
        End Try

    End Sub
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' Only Cancel sets pass1 to -1. Retrieve and Deactivate close without touching it.
        pass1 = -1
        MyBase.Close()
    End Sub


    Private Sub btn_Retrieve_Click(sender As Object, e As EventArgs) Handles btn_Retrieve.Click
        If Available_Records.Items.Count = 0 Then
            Exit Sub
        End If
        If Available_Records.SelectedIndex = -1 Then
            MsgBox("Please select which email record that you wish to Activate as the Signature document", MsgBoxStyle.Information, pc)
            Exit Sub
        End If
        ' The item text is stored as the signature name. The preview path appends ".Eso" to this
        ' same text.
        Dim selected_item As String = Available_Records.SelectedItem.ToString
        If security_mode = -1 Then
            ' The security row is only edited when MaxRowSE is above -1 after the open, but
            ' Default_Signature and the cloud setup below are updated either way.
            Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_security] WHERE [Dummy_Key] = " & Security_Mode_Signature_Postion & ";")
            If MaxRowSE > -1 Then
                Call DB_Family_Edit_Single.EditSE("Signature_Document", 0, selected_item)

                Call DB_Family_Edit_Single.SaveSE()
            End If
            Default_Signature = selected_item
            If Cloud_Active = -1 Then
                Call Create_Cloud_Signature_Setup(Security_Mode_Signature_Postion, Default_Signature)
            End If

            MsgBox("The default Signature document '" & selected_item & "' has been assigned to your security access." & Carriage_R_D _
                   & "This means each time you log onto Pastoral Care and then send an email this Signature document will be attached to each email until you either change it or deactivate a default Signature document.", MsgBoxStyle.Information, pc)

            Me.Close()
        Else
            ' The file holds a single line with the selected name and applies to this machine
            ' rather than to a login.
            Dim file_path As String = local_setting_path & "Email_Signature.dat"
            If System.IO.File.Exists(file_path) Then
                System.IO.File.Delete(file_path)
            End If
            Dim path_dat As New System.IO.StreamWriter(file_path)
            path_dat.WriteLine(selected_item)
            path_dat.Close()
            path_dat.Dispose()
            Default_Signature = selected_item
            MsgBox("The default Signature document '" & selected_item & "' has been assigned to this work station." & Carriage_R_D _
                   & "This means any person who works at this work station and then send an email this Signature document will be attached to each email until you either change it or deactivate a default Signature document." & Carriage_R_D _
                   & "If you would like different individuals having their own Signature then setup up security within Pastoral Care as the Signature documents are attached to individual logins.", MsgBoxStyle.Information, pc)

            Me.Close()

        End If

    End Sub

    Private Sub Available_Records_DoubleClick(sender As Object, e As EventArgs) Handles Available_Records.DoubleClick
        ' The handler ignores its event arguments, so Dummy only fills the parameter. Double-click
        ' calls the handler directly, so it still works while Retrieve is disabled.
        Call btn_Retrieve_Click(sender, Dummy)
    End Sub

    Private Sub Available_Records_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Available_Records.KeyPress
        ' Enter (character code 13) goes through PerformClick, which does nothing while Retrieve
        ' is disabled. For example, Enter on the already-selected default does nothing, while a
        ' double-click still saves it again.
        If Asc(e.KeyChar) = 13 Then
            btn_Retrieve.PerformClick
        End If
    End Sub

    Private Sub Available_Records_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_Records.SelectedIndexChanged
        Try
            ' Any real selection re-enables Retrieve, even the current default. SelectedIndex is
            ' -1 when the selection is cleared, so that case is skipped.
            If Available_Records.SelectedIndex > -1 Then
                btn_Retrieve.Enabled = True

                Dim subje As String = ""
                ' For the item "Main", this builds Email_Signature_Path & "Main.Eso".
                ' Load_In_Email fills Preview and returns the subject through subje.
                Dim path As String = Email_Signature_Path & Available_Records.SelectedItem.ToString & ".Eso"
                Call Load_In_Email(Preview, path, subje, Email_Retrieve_View_Path, 0)
                Subject.Text = subje
            End If
        Catch ex As Exception
            ' A failed preview blanks both boxes, so no stale text from an earlier selection
            ' remains.
            Preview.Text = ""
            Subject.Text = ""
            Dim error_text As String = ""
            Call Error_Control.err("Email Signature Retrieve selection change", ex, error_text, 0)
        End Try

    End Sub

    Private Sub btn_Deactivate_Click(sender As Object, e As EventArgs) Handles btn_Deactivate.Click
        If security_mode = -1 Then
            Dim response As Integer = MsgBox("Please confirm that you wish to remove the default Signature document." & Carriage_R_D _
                   & "This will mean no Signature documents will be attached to the emails leaving Pastoral Care." & Carriage_R_D _
                   & "As the default Signature document was assigned to your security login the removal of this default will only affect your login, all other users Default Signature documents will remain attached to their login.", MsgBoxStyle.Information Or MsgBoxStyle.YesNo, pc)
            If response = MsgBoxResult.No Then
                Exit Sub
            End If
            Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_security] WHERE [Dummy_Key] = " & Security_Mode_Signature_Postion & ";")
            If MaxRowSE > -1 Then
                ' Clearing writes an empty string to Signature_Document. The cloud setup below
                ' also receives the now-empty Default_Signature.
                Call DB_Family_Edit_Single.EditSE("Signature_Document", 0, "")

                Call DB_Family_Edit_Single.SaveSE()
            End If
            Default_Signature = ""

            If Cloud_Active = -1 Then
                Call Create_Cloud_Signature_Setup(Security_Mode_Signature_Postion, Default_Signature)
            End If
            MsgBox("The default Signature document has been removed.", MsgBoxStyle.Information, pc)

            Me.Close()
        Else
            Dim response As Integer = MsgBox("Please confirm that you wish to remove the default Signature document." & Carriage_R_D _
                  & "This will mean no Signature documents will be attached to the emails leaving Pastoral Care.", MsgBoxStyle.Information Or MsgBoxStyle.YesNo, pc)
            ' Answering No leaves the file and Default_Signature untouched.
            If response = MsgBoxResult.No Then
                Exit Sub
            End If
            ' Removing the file is the whole local deactivation, because no file means no stored
            ' default for this machine.
            Dim file_path As String = local_setting_path & "Email_Signature.dat"
            If System.IO.File.Exists(file_path) Then
                System.IO.File.Delete(file_path)
            End If

            Default_Signature = ""
            MsgBox("The default Signature document has been removed.", MsgBoxStyle.Information, pc)
            Me.Close()
        End If
    End Sub

    Private Sub btn_help_Click(sender As Object, e As EventArgs) Handles btn_help.Click
        Call Help_Setup.LoadHelpButton(Me.Tag)
    End Sub


    Private Sub Set_Dafault_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim end_sub As Integer
        If end_sub = 0 Then
            end_sub = -1

            ' This check runs after Load has filled the list, so an empty folder produces this
            ' guidance when the form first appears.
            If Available_Records.Items.Count = 0 Then
                MsgBox("Currently no Signature documents have been created." & Carriage_R_D _
                       & "Signature documents are attached to the end of the emails sent from Pastoral Care so that you can personalise them with your unique Signature as well as your personal contact details and church name." & Carriage_R_D _
                       & "To create a Signature document so that you can choose one here please return to the Main Menu then choose Utilities then choose the Email Signature Designer.", MsgBoxStyle.Information, pc)

            End If
        End If
    End Sub
End Class
