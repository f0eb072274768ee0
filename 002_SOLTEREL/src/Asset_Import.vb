Public Class Asset_Import

    Private Sub Editor_Import_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only an unconfirmed close disposes the form here. Btn_begin sets pass1 to -1 before
        ' closing, so a confirmed import leaves the form undisposed.
        If pass1 = 0 Then Dispose()

    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me) '--temp allow automatic scaling to be disabled
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me) '-- temp disables automatic form scaling
    End Sub

    Private Sub Editor_Import_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            ' Starts every showing as unconfirmed, so Close or any other exit takes the dispose
            ' path above.
            pass1 = 0
            Change_To_Arial_10_Font(People)
            setup_Available()

        Catch ex As Exception
            err("Editor Import Load event", ex, "", 0)
        End Try

    End Sub

    Private Sub btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Load.Click
        '****************************************************************************************************************
        'load in the import file
        Try

            Dim openFileDialog As New OpenFileDialog
            Dim ext As String
            Dim sFile As String
            Dim result As DialogResult
            Dim line As String
            Dim header As String
            Dim readonce As Integer
            Dim comma_sep As Integer
            Dim i As Integer
            openFileDialog.Filter = "All Files (*.*)|**"
            result = openFileDialog.ShowDialog
            If result = DialogResult.Cancel Then Return

            If openFileDialog.FileName Is Nothing Then
                Return
            Else
                sFile = openFileDialog.FileName
                ext = UCase(Right1(sFile, 3))
            End If

            If Len(sFile) = 0 Then Return

            ' Loading a new file drops every earlier link and row. setup_Available rebuilds all
            ' eight fields, so each field can be linked again.
            Import.Items.Clear()
            People.Items.Clear()
            setup_Available()

            header = ""

            '----- read in the import file and prove that it is comma separated at least
            Try
                ' Code page 1252 is used for both passes over the file. This pass only captures
                ' the first line as the header; every later line is read and discarded.
                Dim sr As New System.IO.StreamReader(sFile, System.Text.Encoding.GetEncoding(1252))
                ' Read the lines from the file until the end
                ' of the file is reached.
                Do While sr.Peek <> -1
                    line = sr.ReadLine()
                    If readonce = 0 Then
                        readonce = -1
                        header = line
                    End If
                Loop
                sr.Close()
                sr.Dispose()

            Catch ex As Exception
                MsgBox("Pastoral Care was unable to load in the import file, this could have happened because either the file is opened by another program or the file is corrupt.", MsgBoxStyle.Information, Pc)
                Return
            End Try

            '----- check that this is a comma separated import file
            For i = 1 To Len(header)
                If Mid(header, i, 1) = "," Then
                    comma_sep = 1
                    Exit For
                End If
            Next
            If comma_sep = 0 Then
                Me.Close()
                MsgBox("Analysis of the header in this import file finds no comma separators exist. This import program will only support comma separated fields.", MsgBoxStyle.Information, Pc)
                import_off()
                Return
            End If

            '----- this is a comma separated file, setup the fields available for this import
            Add_header(sFile)

            '----- import comma separated file
            readonce = 0
            ' This is a second pass over the file. The header line is skipped and each later line
            ' becomes one unchecked row with item data 0.
            Dim reader As New System.IO.StreamReader(sFile, System.Text.Encoding.GetEncoding(1252))
            ' Read the lines from the file until the end
            ' of the file is reached.
            Do While reader.Peek <> -1
                line = reader.ReadLine()
                If readonce = 0 Then
                    readonce = -1
                Else
                    ListBuild(People, line, 0)
                End If
            Loop
            reader.Close()
            reader.Dispose()

            import_on()

        Catch ex As Exception
            err("Asset Btn_Load", ex, "", 0)
        End Try

    End Sub

    Sub Add_header(ByVal fl As String)
        '****************************************************************************************************************
        'this will add title fields to the listbox so that set-up of links can be made
        Dim field As String

        ' Header fields are split by TextFieldParser rather than by a plain comma scan, so quoted
        ' fields are parsed by its delimited rules.
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(fl, System.Text.Encoding.GetEncoding(1252))
            MyReader.TextFieldType = FileIO.FieldType.Delimited
            MyReader.SetDelimiters(",") ' The delimiter can be any string. 
            Dim fields() As String 'a string array of data fields return by a single file read

            fields = MyReader.ReadFields() 'read in a single line of the file as a fields array

            For Each field In fields 'loop through each field in the array and put it into the import listbox
                ListBuild(Import, field, 0) 'item data is a header description

            Next
        End Using

    End Sub

    Private Sub import_off()
        '****************************************************************************************************************
        'this will disable everything accept the load button and member list file box
        Label1.Enabled = False
        Label2.Enabled = False
        Label3.Enabled = False
        Available.Enabled = False
        Import.Enabled = False
        People.Enabled = False

        btn_link.Enabled = False
        btn_unlink.Enabled = False
        Btn_choose.Enabled = False
        Btn_begin.Enabled = False

    End Sub

    Private Sub import_on()
        '****************************************************************************************************************
        'this will enable everything
        Label1.Enabled = True
        Label2.Enabled = True
        Label3.Enabled = True
        Available.Enabled = True
        Import.Enabled = True
        People.Enabled = True

        btn_link.Enabled = True
        btn_unlink.Enabled = True
        Btn_choose.Enabled = True
        Btn_begin.Enabled = True

    End Sub

    Private Sub Btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_close.Click
        '****************************************************************************************************************
        'close the form
        Me.Close()
    End Sub

    Private Sub Btn_choose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_choose.Click
        '****************************************************************************************************************
        'choose every item
        Dim i As Integer

        For i = 0 To People.Items.Count - 1
            People.SetItemChecked(i, True)
        Next

    End Sub

    Sub setup_Available()
        '****************************************************************************************************************
        'setup the fields that are able to be imported

        Try
            Available.Items.Clear()

            ' Item data 1 to 8 identifies each field. A link copies this number onto the import
            ' entry, and Btn_begin looks for 1, the "Asset" field.
            ListBuild(Available, "Asset", 1)
            ListBuild(Available, "Quantity", 2)
            ListBuild(Available, "Value", 3)
            ListBuild(Available, "Serial #", 4)
            ListBuild(Available, "Asset Tag", 5)
            ListBuild(Available, "Acquisition Date", 6)
            ListBuild(Available, "Warranty Date", 7)
            ListBuild(Available, "Compliance Date", 8)

        Catch ex As Exception
            err("Asset Import setup", ex, "", 0)
        End Try

    End Sub

    Private Sub btn_link_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_link.Click
        '****************************************************************************************************************
        'create a link between an import and Pastoral Care field
        Dim i As Integer    'index
        Dim z As Integer    'type number
        Dim s As String     'PC field
        Dim y As String     'Data field
        Dim b As String     'build string
        Try

            If Available.SelectedIndex = -1 Then
                MsgBox("Please choose a " & Pc & " Field that is available to link with your data fields.", MsgBoxStyle.Information, Pc)
                Return
            End If

            If Import.SelectedIndex = -1 Then
                MsgBox("Please choose one of your available fields in the import file to link a " & Pc & " field to.", MsgBoxStyle.Information, Pc)
                Return
            End If

            i = Import.SelectedIndex
            y = ListDesc(Import, -1)       'get the import data field
            ' A linked entry carries the marker ",(", so a header column can hold only one link.
            If InStr(y, ",(") > 0 Then
                MsgBox("A link has already been established between a " & Pc & " field and your import data field", MsgBoxStyle.Information, Pc)
                Return
            End If
            Import.Items.RemoveAt(i)   'remove this from the import - save the item to put it back into the same location!

            'get the PC field type
            s = ListDesc(Available, -1) 'save the PC field
            z = ListItemD(Available, -1)   'get PC field type

            ' Removing the field from Available means each field can be linked to at most one
            ' column.
            Available.Items.RemoveAt(Available.SelectedIndex) 'remove the selected field from the available list

            '------ save the link in the Import list
            b = y & " ,(" & s & ")"
            ListBuild(Import, b, z)  ' setup the import file with the link

            '----- put it back in its original position
            Import.SelectedIndex = Import.Items.Count - 1
            Import.Items.Insert(i, Import.SelectedItem)
            Import.Items.RemoveAt(Import.Items.Count - 1)
            '----- now rehighlight it
            Import.SelectedIndex = i

        Catch ex As Exception
            err("Asset Import Link", ex, "", 0)
        End Try

    End Sub

    Private Sub Btn_begin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_begin.Click
        '****************************************************************************************************************
        'start the import
        Dim i As Integer
        Dim c As Integer
        Dim linked As Integer
        Dim j As Integer

        Try
            '----- checked something?
            For i = 0 To People.Items.Count - 1
                ' One ticked row is enough to go on.
                If People.GetItemChecked(i) Then c = -1 : Exit For
            Next

            If c = 0 Then
                MsgBox("Please select which Asset files you wish to import first", MsgBoxStyle.Information, Pc)
                Return
            End If

            For i = 0 To Import.Items.Count - 1
                j = ListItemD(Import, i)
                ' Item data 1 exists only on an entry linked to "Asset", since unlinked entries
                ' are rebuilt with 0.
                If ListItemD(Import, i) = 1 Then linked = -1
            Next

            If linked = 0 Then
                MsgBox("To import a Asset item file you must have the Pastoral Care 'Asset' linked to a Asset field in the import file", MsgBoxStyle.Information, Pc)
                Return
            End If

            ' This must be set before Close, because FormClosing reads it.
            pass1 = -1
            Me.Close()


        Catch ex As Exception
            err("Asset Editor Import Btn_Begin", ex, "", 0)
        End Try

    End Sub

    Private Sub btn_unlink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_unlink.Click
        '****************************************************************************************************************
        'unlink an import field from being related to a Pastoral Care field
        Dim i As Integer   'index
        Dim t As Integer  'type
        Dim y As String     'data field
        Dim s As String     'PC field
        Dim x As Integer
        Try

            If Import.SelectedIndex = -1 Then
                MsgBox("Please choose which field you wish to unlink.", MsgBoxStyle.Information, Pc)
                Return
            End If

            i = Import.SelectedIndex
            y = ListDesc(Import, -1)       'get the import data field
            t = ListItemD(Import, -1)      'get the PC field type

            ' Only the ",(" marker counts as a link here, as in linking.
            If InStr(y, ",(") = 0 Then
                MsgBox("Nothing to unlink, you are yet to establish a link with your import data field.", MsgBoxStyle.Information, Pc)
                Return
            End If

            'get the PC field only
            x = InStrRev(y, ",(")
            ' Worked on "Name ,(Asset)": x is 6, so reading starts at position 8 and gives
            ' "Asset)". The next line drops the closing bracket, leaving "Asset".
            s = Mid(y, x + 2, Len(y) - x)
            s = Trim(Left1(s, Len(s) - 1))

            '----- put back into the Available list
            ListBuild(Available, s, t)  ' put back into the Available listbox at the top
            Available.SelectedIndex = Available.Items.Count - 1

            ' The returned field is moved from the end of Available to the top.
            Available.Items.Insert(0, Available.SelectedItem)
            Available.Items.RemoveAt(Available.Items.Count - 1)
            Available.SelectedIndex = -1

            '------ remove the  link in the Import list and put back the original data
            y = Trim(Left1(y, x - 1))
            Import.Items.RemoveAt(i)
            ' Item data 0 marks the entry as unlinked.
            ListBuild(Import, y, 0)  ' setup the import file without the link

            '----- put it back in its original position
            Import.SelectedIndex = Import.Items.Count - 1
            Import.Items.Insert(i, Import.SelectedItem)
            Import.Items.RemoveAt(Import.Items.Count - 1)
            '----- now rehighlight it
            Import.SelectedIndex = i


        Catch ex As Exception
            err("Asset Editor Import Btn_unlink", ex, "", 0)
        End Try

    End Sub

    Private Sub People_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles People.SelectedIndexChanged

    End Sub

End Class
