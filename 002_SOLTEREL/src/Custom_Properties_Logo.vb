''' <summary>
''' Lets the user choose, preview and delete the logo images (*.plg files in Logo_Path) used by one
''' part of a custom report. On load, the shared value pass3 sets Report_Mode, where 1, 2 and 3
''' select the header, page and footer logo fields of Custom. build_logo_options fills the list and
''' preselects the logo already stored for that part. Choosing an entry writes its name plus ".plg"
''' back into Custom, sets Custom_Change and shows a preview. New logos come in through the
''' Logo_Image dialog, after which the list is rebuilt.
''' </summary>
Public Class Custom_Properties_Logo

    ''' <summary>
    ''' Set once at load from pass3; any value other than 1, 2 or 3 means no Custom logo field is
    ''' read or written.
    ''' </summary>
    Dim Report_Mode As Integer

    Private Sub btn_add_logo_Click(sender As Object, e As EventArgs) Handles btn_add_logo.Click
        ' ShowDialog blocks until the dialog closes, so the rebuild below sees any file it added.
        Logo_Image.ShowDialog()
        build_logo_options()
    End Sub


    Private Sub Custom_Properties_Logo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing on close means this instance cannot be shown again; a new form must be created
        ' each time.
        Dispose()
    End Sub

    Private Sub Custom_Properties_Logo_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()

        ' Scaling setup is split around InitializeComponent: one call before the controls exist
        ' and one after.
        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Custom_Properties_Logo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LoadHelp(Me)
            pass1 = 0

            ' Must be set before build_logo_options, which uses it to pick the Custom field to
            ' match against.
            Report_Mode = pass3
            build_logo_options()
        Catch ex As Exception
            Dim sErrorString As String = ""
            err("Custom Logo properties Load", ex, sErrorString, 0)
        End Try
    End Sub

    Public Sub build_logo_options() 'Rebuild logo list
        Try
            'Lets find all logo's in the logo directory

            Logo_listbox.Items.Clear()
            ' Entries are the *.plg file names in Logo_Path, compared below as names without the
            ' extension.
            Load_File_Names(Logo_listbox, Logo_Path, "*.plg")

            'Check if the logo has been set for this report
            Dim Compare_String As String = ""

            Select Case Report_Mode
                Case 1 : Compare_String = Custom.Header_logo
                Case 2 : Compare_String = Custom.Page_logo
                Case 3 : Compare_String = Custom.Footer_logo
            End Select

            ' Drops the last four characters, the ".plg" that selection appends; e.g. "Acme.plg"
            ' becomes "Acme". A name of four characters or fewer is kept whole.
            If Len(Compare_String) > 4 Then
                Compare_String = Left1(Compare_String, Len(Compare_String) - 4)
            End If

            If Len(Compare_String) > 0 Then
                Dim Z As Integer = 0
                ' The match ignores case, and the loop does not stop early, so if entries repeat,
                ' the last match stays selected; Z = -1 records that some match was found.
                For I As Integer = 0 To Logo_listbox.Items.Count - 1
                    If UCase(Compare_String) = UCase(ListDesc(Logo_listbox, I)) Then
                        ' A change of index raises SelectedIndexChanged, which writes the field
                        ' back, sets Custom_Change and loads the preview.
                        Logo_listbox.SelectedIndex = I
                        Z = -1
                    End If
                Next

                If Z = 0 Then
                    Logo_listbox.SelectedIndex = -1
                End If
            Else
                Logo_listbox.SelectedIndex = -1
            End If

        Catch ex As Exception
            Dim sErrorString As String = ""
            err("Report Header logo build", ex, sErrorString, 0)
        End Try
    End Sub

    Private Sub btn_delete_logo_Click(sender As Object, e As EventArgs) Handles btn_delete_logo.Click
        Try
            'only proceed if a logo has been selected
            If Logo_listbox.SelectedIndex > -1 Then
                Dim I As Integer = MsgBox("Please confirm that you wish to delete this logo image from the logo library." + Carriage_R_D + "If you are just wanting to remove the logo image from this custom report then delete the 'Logo' object instead.", vbYesNo + vbQuestion, Pc)
                If I = vbNo Then Exit Sub

                ' The preview is cleared and repainted, with pending events processed, before the
                ' file is removed.
                current_logo.Image = Nothing
                current_logo.Refresh()
                Application.DoEvents()

                Dim Logo_Name As String = ""
                Dim New_Logo_Name As String = ""

                ' List entries lack the extension, so ".plg" is added back to build the full path.
                Logo_Name = Logo_Path & Logo_listbox.Items(Logo_listbox.SelectedIndex).ToString & ".plg"

                Try
                    If IO.File.Exists(Logo_Name) = True Then
                        IO.File.Delete(Logo_Name)
                    End If

                    ' The name is kept so that, after its entry is removed, a remaining entry with
                    ' the same text can be reselected; if none exists, Z stays 0 and the preview
                    ' and Current_logo_file are cleared.
                    New_Logo_Name = Logo_listbox.Items.Item(Logo_listbox.SelectedIndex).ToString
                    Logo_listbox.Items.RemoveAt(Logo_listbox.SelectedIndex)
                    Logo_listbox.SelectedIndex = -1

                    Dim Z As Integer = 0
                    For I = 0 To Logo_listbox.Items.Count - 1
                        If Logo_listbox.Items(I).ToString = New_Logo_Name Then
                            Logo_listbox.SelectedIndex = I
                            Z = -1
                            Exit For
                        End If
                    Next

                    If Z = 0 Then
                        current_logo.Image = Nothing
                        Current_logo_file = ""
                    End If
                Catch
                    ' Any failure in the delete or the list update lands here and is reported as a
                    ' file lock.
                    MsgBox("Unable to remove this logo as Windows has a lock on, this can occur if another user is using this logo in a report or another program has it open." + Carriage_R_D + "If nobody else is using this logo and no other program has it open then reboot Windows to remove this lock Windows has on it.", MsgBoxStyle.Information, Pc)
                End Try

                ' Set whether or not the delete succeeded; the Custom logo field itself is not
                ' cleared here.
                Custom_Change = -1
            End If
        Catch ex As Exception
            Dim sErrorString As String = ""
            err("Custom Logo properties delete", ex, sErrorString, 0)
        End Try
    End Sub

    Private Sub Logo_listbox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Logo_listbox.SelectedIndexChanged
        Try
            If Logo_listbox.SelectedIndex > -1 Then
                Current_logo_file = Logo_listbox.Items.Item(Logo_listbox.SelectedIndex).ToString

                Dim Logo_Name As String = Logo_Path & Logo_listbox.Items(Logo_listbox.SelectedIndex).ToString & ".plg"

                Select Case Report_Mode
                    Case 1 : Custom.Header_logo = Current_logo_file & ".plg"
                    Case 2 : Custom.Page_logo = Current_logo_file & ".plg"
                    Case 3 : Custom.Footer_logo = Current_logo_file & ".plg"
                End Select

                Custom_Change = -1

                ' The loaded image is copied into a new Bitmap, so the preview stays usable after
                ' both Using blocks close the stream and the decoded image.
                Using myFileStream = New IO.FileStream(Logo_Name, IO.FileMode.Open, IO.FileAccess.Read)
                    Using Loaded_Image As Image = Image.FromStream(myFileStream)
                        current_logo.Image = New Bitmap(Loaded_Image)
                    End Using
                End Using
            End If
        Catch ex As Exception
            Dim sErrorString As String = ""
            err("Custom Logo choose a new logo", ex, sErrorString, 0)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub
End Class
