''' <summary>
''' Dialog that lists saved email signature documents (.Eso files in Email_Signature_Path), previews
''' the selected one and lets the user pick or delete it. On load the list is filled and selection
''' changes drive the preview. Retrieve and Cancel close the form and leave their outcome in the
''' shared pass1 and PassA values: pass1 is 0 with PassA holding the chosen name, or -1 on Cancel.
''' Deleting removes the local file and, in Cloud mode, can also write a deletion marker file into
''' the guest session folder.
''' </summary>
Public Class Signature_Load

    ''' <summary>
    ''' Closing the form by any route disposes it, so the form is not reused after pass1 and PassA
    ''' are set.
    ''' </summary>
    Private Sub Email_Retrieve_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dispose()

    End Sub


    Public Sub New()

        ' Scale setup runs once before the designer builds the controls and once after.
        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Email_Retrieve_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Try

            Load_File_Names(Available_Records, Email_Signature_Path, "*.Eso")


            ' With no saved signatures there is nothing to load, so Retrieve starts disabled.
            If Available_Records.Items.Count = 0 Then btn_Retrieve.Enabled = False


        Catch ex As Exception

            err("Email signature Retrieve load event", ex, "", 0)

        End Try


    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click

        ' Closing with the window's close box skips this, so pass1 keeps whatever value it held
        ' before.
        pass1 = -1

        Close()

    End Sub

    Private Sub btn_Retrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Retrieve.Click


        ' Without a selection the form stays open and pass1 and PassA are left unchanged.
        If Available_Records.SelectedIndex = -1 Then

            MsgBox("Please select which email record that you wish to load", vbInformation, Pc)

            Exit Sub

        End If

        pass1 = 0

        PassA = Available_Records.SelectedItem.ToString


        Close()


    End Sub

    Private Sub Available_Records_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Available_Records.DoubleClick

        ' btn_Retrieve_Click never reads its event argument, so passing Dummy is enough.
        btn_Retrieve_Click(sender, Dummy)

    End Sub

    Private Sub Available_Records_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Available_Records.KeyPress

        ' Enter arrives as character code 13, which equals the value of Keys.Enter, so this
        ' comparison matches.
        If Asc(e.KeyChar) = Keys.Enter Then btn_Retrieve.PerformClick()

    End Sub


    Private Sub Available_Records_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Available_Records.SelectedIndexChanged


        Try


            If Available_Records.SelectedIndex > -1 Then

                btn_Clear.Enabled = True

                Dim f As String = ""
                ' The list shows names without an extension, so ".Eso" is added back; for example,
                ' "Main" becomes Email_Signature_Path & "Main.Eso".
                Dim pp As String = Email_Signature_Path & Available_Records.SelectedItem.ToString & ".Eso"
                Dim o As String = Email_Retrieve_View_Path

                Load_In_Email(Preview, pp, f, o, 0)

                ' The subject shown is whatever f holds after Load_In_Email returns.
                Subject.Text = f


            End If

        Catch ex As Exception

            ' Clearing both boxes stops the previous selection's content from showing beside the
            ' new one.
            Preview.Text = ""
            Subject.Text = ""

            err("Email signature Retrieve selection event", ex, "", 0)

        End Try

    End Sub

    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Clear.Click

        Dim Path As String


        If Available_Records.SelectedIndex = -1 Then MsgBox("Please select an item to remove first.", vbInformation, Pc) : Exit Sub

        If (MsgBox("Please confirm that you wish to delete this Signature Document", vbQuestion + vbYesNo, Pc)) = vbYes Then

            Try

                Path = Email_Signature_Path & Available_Records.SelectedItem.ToString & ".Eso"

                Try

                    ' If deletion fails, the method exits before the list or the Cloud are
                    ' touched.
                    System.IO.File.Delete(Path)

                Catch ex As Exception

                    MsgBox("Unable to delete this Signature Document." & Carriage_R_D & ex.Message, vbInformation, Pc)

                    Exit Sub

                End Try

            Catch ex As Exception

            End Try

        Else

            Exit Sub

        End If


        If Cloud_Active = True Then

            ' When the office has templates disabled, only a message is shown and no marker is
            ' written.
            If Cloud_Emails_Active = 0 Then

                MsgBox("Unable to add this Signature to the Cloud network." & Carriage_R_D & "This is because the Cloud Host program operating at the church office does not have Email & Signature Templates enabled within its setup area." & Carriage_R_D & "To enable Email Templates over the Cloud network request the church office to enable this option in the Cloud Host program.", vbInformation, Pc)

            ElseIf MsgBox("Currently you are in Cloud mode and this Email Signature has been deleted locally" & Carriage_R_D & "Would you like this Email Signature also deleted at the church office?", vbQuestion + vbYesNo, Pc) = vbYes Then

                Try

                    ' The marker is named after the signature with the .EsoD extension and
                    ' contains only the current time.
                    Dim Sr1 = New System.IO.StreamWriter(Drop_Box_Guest_Session_Folder & Available_Records.SelectedItem.ToString & ".EsoD")
                    Sr1.Write(Now)
                    Sr1.Close()
                    Sr1.Dispose()

                Catch ex As Exception

                    MsgBox("Unable to update Cloud. Please confirm that Dropbox has been installed and that you can access the folder" & Carriage_R_D & Drop_Box_folder & "Upload\", vbInformation, Pc)

                End Try

            End If

        End If

60:
        Try

            Preview.Text = ""

            ' Items.Remove runs only after the cloud marker is written, because the marker's file
            ' name is taken from SelectedItem, which this removal clears. It runs only when
            ' File.Delete succeeded.
            Available_Records.Items.Remove(Available_Records.SelectedItem)

            Cloud_Email_Signature_Template_Change_Update()

            ' The deleted item is gone, so Delete stays disabled until another item is selected.
            btn_Clear.Enabled = False

        Catch ex As Exception


        End Try



    End Sub

End Class
