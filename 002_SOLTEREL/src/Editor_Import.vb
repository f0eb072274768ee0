' Lets the user load a comma-separated file, list its header fields in Import and its data lines
' in People, and pair each header field with one of the fixed fields offered in Available. The
' Load button reads the file twice, first to take the header line and then to list every later
' line. Link and unlink move a field name between Available and a linked entry in Import, keeping
' each Import row at its original position. Begin checks that at least one person is ticked and
' that the required links exist, then sets pass1 to -1 before closing. FormClosing disposes the
' form only while pass1 is still 0.
Imports System.IO
Imports System.Text

Public Class Editor_Import
    ''' <summary>
    ''' Dispose runs only when pass1 is 0, so a close that follows a successful Begin leaves the
    ''' form and its lists undisposed.
    ''' </summary>
    Private Sub Editor_Import_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If pass1 = 0 Then Dispose()
    End Sub
    Private Sub Editor_Import_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        LoadHelpKey(e, Me.Tag)

    End Sub
    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set after it, so
    ''' the designer's controls are created between the two calls.
    ''' </summary>
    Public Sub New()

        Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        Scale_Mode_Rescale_Set(Me)

    End Sub

    ''' <summary>
    ''' Resetting pass1 to 0 on every load means a close without Begin disposes the form, even if an
    ''' earlier import set pass1 to -1.
    ''' </summary>
    Private Sub Editor_Import_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            pass1 = 0

            Change_To_Arial_10_Font(People)

            LoadHelp(Me)

            ' Available starts with the full list of 72 fields before any file is chosen.
            setup_Available()


        Catch ex As Exception

            err("Editor Import Load event", ex, "", 0)

        End Try

    End Sub
    ''' <summary>
    ''' Reads the chosen file twice: the first pass keeps only the first line as the header, and the
    ''' second pass skips that line and lists every later line in People.
    ''' </summary>
    Private Sub btn_Load_Click(sender As Object, e As EventArgs) Handles btn_Load.Click
        Try

            Dim cDB As String
            Dim comma As Integer
            Dim header As Integer
            Dim records As String
            Dim myOpenFileDialog1 As New OpenFileDialog()

            Dim pointer As String

            Dim CRight As String

            myOpenFileDialog1.Filter = "All Files (*.*)|" + "**"

            If myOpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then

                Exit Sub

            End If

            If (myOpenFileDialog1.FileName IsNot Nothing) Then

                pointer = myOpenFileDialog1.FileName

                ' CRight is set here but not read again in this method.
                CRight = UCase(Right1(pointer, 3))

            Else

                Exit Sub

            End If


            If Len(pointer) = 0 Then

                Exit Sub

            End If

            ' All three lists are rebuilt, so any links made for a previous file are dropped and
            ' every field returns to Available.
            Import.Items.Clear()

            People.Items.Clear()

            setup_Available()

            cDB = ""

            Try

                ' Code page 1252 is used for both passes, so bytes above 127 are read as
                ' Windows-1252 characters.
                Dim objReader As New System.IO.StreamReader(pointer, System.Text.Encoding.GetEncoding(1252))

                Do While objReader.Peek() <> -1

                    records = objReader.ReadLine()

                    ' header starts at 0 and is set to -1 after the first line, so cDB holds only
                    ' the first line; an empty file leaves cDB as "".
                    If header = 0 Then

                        header = -1

                        cDB = records

                    End If


                Loop

                objReader.Close()

                objReader.Dispose()

            Catch ex As Exception

                ' Any failure to open or read the file is reported here and ends the method before
                ' the lists are filled.
                MsgBox("Pastoral Care was unable to load in the import file, this could have happened because either the file is opened by another program or the file is corrupt.", MsgBoxStyle.Information, Pc)

                Exit Sub

            End Try

            ' The scan stops at the first comma. An empty header or one with no comma leaves comma
            ' at 0.
            For x = 1 To Len(cDB)

                If Mid(cDB, x, 1) = "," Then

                    comma = 1

                    Exit For

                End If

            Next

            If comma = 0 Then

                ' A header with no comma closes the form, explains why, and disables the import
                ' controls.
                Close()

                MsgBox("Analysis of the header in this import file finds no comma separators exist. This import program will only support comma separated fields.", MsgBoxStyle.Information, Pc)

                import_off()

                Exit Sub

            End If

            Add_header(cDB)

            ' header is reset to 0 so the second pass can again tell the first line apart and skip
            ' it.
            header = 0

            Dim objReader1 As New System.IO.StreamReader(pointer, System.Text.Encoding.GetEncoding(1252))

            Do While objReader1.Peek() <> -1

                records = objReader1.ReadLine()

                If header = 0 Then

                    header = -1

                Else

                    ' Each data line is added to People whole, with 0 as the third argument,
                    ' without being split into fields.
                    ListBuild(People, records, 0)


                End If


            Loop

            objReader1.Close()

            objReader1.Dispose()


            ' The controls are enabled only after both passes finish; an exception on the way goes
            ' to the outer handler and leaves them as they were.
            import_on()

        Catch ex As Exception

            err("Editor Import Btn_Load", ex, "", 0)

        End Try

    End Sub


    ''' <summary>
    ''' Splits on every comma with no handling of quotes, so "Surname,First,,Phone" gives four
    ''' Import entries, one of them empty.
    ''' </summary>
    Public Sub Add_header(ByVal header As String)

        Dim files() As String = Strings.Split(header, ",", , CompareMethod.Binary)

        Dim y As Integer

        For y = 0 To UBound(files)

            ListBuild(Import, files(y), 0)

        Next y


    End Sub

    ''' <summary>
    ''' Disables the three labels, the three lists and the link, unlink, choose and begin buttons
    ''' together; import_on reverses exactly the same set.
    ''' </summary>
    Private Sub import_off()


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

    Private Sub Btn_close_Click(sender As Object, e As EventArgs) Handles Btn_close.Click


        Close()


    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click

        LoadHelpButton(Me.Tag)


    End Sub


    ''' <summary>
    ''' Ticks every line in People; nothing here clears the ticks again.
    ''' </summary>
    Private Sub Btn_choose_Click(sender As Object, e As EventArgs) Handles Btn_choose.Click

        For i = 0 To People.Items.Count - 1

            People.SetItemChecked(i, True)

        Next

    End Sub

    ''' <summary>
    ''' The third argument runs from 1 to 72 in list order. Btn_begin_Click later compares ListItemD
    ''' results against 1, 2, 31, 32, 39 and 40, which match Surname, Primary Name, Suburb, Post
    ''' Code, Postal Suburb and Postal Post Code here.
    ''' </summary>
    Public Sub setup_Available()

        Try

            Available.Items.Clear()

            ' Clearing first means that calling this again, as btn_Load_Click does, never
            ' duplicates entries.
            ListBuild(Available, "Surname", 1)

            ListBuild(Available, "Primary Name", 2)

            ListBuild(Available, "Spouse Name", 3)

            ListBuild(Available, "Child 1 Name", 4)

            ListBuild(Available, "Child 2 Name", 5)

            ListBuild(Available, "Child 3 Name", 6)

            ListBuild(Available, "Child 4 Name", 7)

            ListBuild(Available, "Child 5 Name", 8)

            ListBuild(Available, "Child 6 Name", 9)

            ListBuild(Available, "Child 7 Name", 10)

            ListBuild(Available, "Child 8 Name", 11)

            ListBuild(Available, "Child 9 Name", 12)

            ListBuild(Available, "Child 10 Name", 13)

            ListBuild(Available, "Primary Birth Date", 14)

            ListBuild(Available, "Spouse Birth Date", 15)

            ListBuild(Available, "Child 1 Birth Date", 16)

            ListBuild(Available, "Child 2 Birth Date", 17)

            ListBuild(Available, "Child 3 Birth Date", 18)

            ListBuild(Available, "Child 4 Birth Date", 19)

            ListBuild(Available, "Child 5 Birth Date", 20)

            ListBuild(Available, "Child 6 Birth Date", 21)

            ListBuild(Available, "Child 7 Birth Date", 22)

            ListBuild(Available, "Child 8 Birth Date", 23)

            ListBuild(Available, "Child 9 Birth Date", 24)

            ListBuild(Available, "Child 10 Birth Date", 25)

            ListBuild(Available, "Primary Title", 26)

            ListBuild(Available, "Spouse Title", 27)

            ListBuild(Available, "Phone", 28)

            ListBuild(Available, "Address Line 1", 29)

            ListBuild(Available, "Address Line 2", 30)

            ListBuild(Available, "Suburb", 31)

            ListBuild(Available, "Post Code", 32)

            ListBuild(Available, "Address State", 33)

            ListBuild(Available, "Address Country", 34)

            ListBuild(Available, "Map No.", 35)

            ListBuild(Available, "Map Ref.", 36)

            ListBuild(Available, "Postal Address line 1", 37)

            ListBuild(Available, "Postal Address line 2", 38)

            ListBuild(Available, "Postal Suburb", 39)

            ListBuild(Available, "Postal Post Code", 40)

            ListBuild(Available, "Postal State", 41)

            ListBuild(Available, "Postal Country", 42)

            ListBuild(Available, "Family Email Address", 43)

            ListBuild(Available, "Family Mobile", 44)

            ListBuild(Available, "Primary Business Phone", 45)

            ListBuild(Available, "Primary Fax", 46)

            ListBuild(Available, "Spouse Business Phone", 47)

            ListBuild(Available, "Spouse Fax", 48)

            ListBuild(Available, "Primary Mobile", 49)

            ListBuild(Available, "Spouse Mobile", 50)

            ListBuild(Available, "Child 1 Mobile", 51)

            ListBuild(Available, "Child 2 Mobile", 52)

            ListBuild(Available, "Child 3 Mobile", 53)

            ListBuild(Available, "Child 4 Mobile", 54)

            ListBuild(Available, "Child 5 Mobile", 55)

            ListBuild(Available, "Child 6 Mobile", 56)

            ListBuild(Available, "Child 7 Mobile", 57)

            ListBuild(Available, "Child 8 Mobile", 58)

            ListBuild(Available, "Child 9 Mobile", 59)

            ListBuild(Available, "Child 10 Mobile", 60)

            ListBuild(Available, "Primary Email Address", 61)

            ListBuild(Available, "Spouse Email Address", 62)

            ListBuild(Available, "Child 1 Email Address", 63)

            ListBuild(Available, "Child 2 Email Address", 64)

            ListBuild(Available, "Child 3 Email Address", 65)

            ListBuild(Available, "Child 4 Email Address", 66)

            ListBuild(Available, "Child 5 Email Address", 67)

            ListBuild(Available, "Child 6 Email Address", 68)

            ListBuild(Available, "Child 7 Email Address", 69)

            ListBuild(Available, "Child 8 Email Address", 70)

            ListBuild(Available, "Child 9 Email Address", 71)

            ListBuild(Available, "Child 10 Email Address", 72)

        Catch ex As Exception

            err("Editor Import setup", ex, "", 0)

        End Try


    End Sub

    ''' <summary>
    ''' Requires a selection in both Available and Import. It removes the chosen Available field so
    ''' it can be linked only once, and rewrites the Import row as "header ,(field)".
    ''' </summary>
    Private Sub btn_link_Click(sender As Object, e As EventArgs) Handles btn_link.Click
        Try
            Dim txt2 As String
            Dim listitem2 As Integer

            If Available.SelectedIndex = -1 Then
                MsgBox("Please choose a " & Pc & " Field that is available to link with your data fields.", MsgBoxStyle.Information, Pc)
                Exit Sub

            End If


            If Import.SelectedIndex = -1 Then
                MsgBox("Please choose one of your available fields in the import file to link a " & Pc & " field to.", MsgBoxStyle.Information, Pc)
                Exit Sub

            End If

            listitem2 = Import.SelectedIndex

            txt2 = ListDesc(Import, -1)

            ' A comma inside the Import text marks an existing link, because header names come
            ' from splitting on commas and only a link adds one.
            If InStr(txt2, ",") > 0 Then

                MsgBox("A link has already been established between a " & Pc & " field and your import data field", MsgBoxStyle.Information, Pc)
                Exit Sub

            End If

            ' The row index is saved before removal so the rebuilt row can be put back at the same
            ' position.
            Import.Items.RemoveAt(listitem2)

            Dim txt1 As String

            txt1 = ListDesc(Available, -1)

            Dim listitem1 As Integer


            ' The field's number is read before its row is removed from Available, and it is then
            ' passed with the new Import text.
            listitem1 = ListItemD(Available, -1)

            Available.Items.RemoveAt(Available.SelectedIndex)

            Dim txt3 As String

            ' For header "Name" linked to "Surname" this builds "Name ,(Surname)", the form
            ' btn_unlink_Click parses.
            txt3 = txt2 & " ," & "(" & txt1 & ")"

            ListBuild(Import, txt3, listitem1)

            ' The code treats the last item as the one just added: it selects it, inserts a copy
            ' at the saved index and removes the trailing original. Linking row 2 of 5 therefore
            ' puts the linked text back at row 2.
            Import.SelectedIndex = Import.Items.Count - 1

            Import.Items.Insert(listitem2, Import.SelectedItem)

            Import.Items.RemoveAt(Import.Items.Count - 1)

            Import.SelectedIndex = listitem2

        Catch ex As Exception
            err("Editor Import Link", ex, "", 0)

        End Try


    End Sub

    ''' <summary>
    ''' Checks that at least one People line is ticked, then scans every Import row's number to see
    ''' which required fields are linked.
    ''' </summary>
    Private Sub Btn_begin_Click(sender As Object, e As EventArgs) Handles Btn_begin.Click
        Try
            Dim x As Integer
            Dim ID As Integer
            Dim Residential_Suburb As Integer
            Dim Residential_Post As Integer
            Dim Postal_Suburb As Integer
            Dim Postal_Post As Integer
            Dim Surname As Integer
            Dim Primary_Name As Integer


            ' x stays 0 unless a ticked line is found, and -1 follows the VB convention of True.
            For i = 0 To People.Items.Count - 1

                If People.GetItemChecked(i) = True Then

                    x = -1

                    Exit For

                End If

            Next

            If x = 0 Then

                MsgBox("Please select which family files you wish to import first", MsgBoxStyle.Information, Pc)

                Exit Sub

            End If

            For RecordCount = 0 To Import.Items.Count - 1

                ' ID is assigned but not used later in this method.
                ID = ListItemD(Import, RecordCount)

                If ListItemD(Import, RecordCount) = 31 Then

                    Residential_Suburb = -1

                End If

                If ListItemD(Import, RecordCount) = 32 Then

                    Residential_Post = -1

                End If

                If ListItemD(Import, RecordCount) = 39 Then

                    Postal_Suburb = -1

                End If

                If ListItemD(Import, RecordCount) = 40 Then

                    Postal_Post = -1

                End If

                If ListItemD(Import, RecordCount) = 1 Then

                    Surname = -1

                End If

                If ListItemD(Import, RecordCount) = 2 Then

                    Primary_Name = -1

                End If
            Next

            ' Both Surname (1) and Primary Name (2) must be linked, or Begin stops with a message.
            If Surname = 0 Then

                MsgBox("To import a family file you must have the Pastoral Care 'Surname' linked to a surname field in the import file", MsgBoxStyle.Information, Pc)

                Exit Sub

            End If

            If Primary_Name = 0 Then

                MsgBox("To import a family file you must have the Pastoral Care 'Primary Name' linked to a persons name field in the import file", MsgBoxStyle.Information, Pc)

                Exit Sub

            End If
            ' A suburb and its post code must be linked together. For example, linking Suburb (31)
            ' without Post Code (32) stops here, and the same applies to the postal pair 39 and 40
            ' and to each reverse case below.
            If Residential_Suburb = -1 And Residential_Post = 0 Then

                MsgBox("You have chosen to load a 'Residential Suburb' without its post code. For a new suburb to be added to the Pastoral Care data base you must have a post code that goes with the suburb." & "" & Carriage_R_D & "If when loading the import data Pastoral Care finds the suburb already exists on file then the suburb import data will be included, if it doesn't exist then it will be ignored. To ensure all suburbs from your import file are included then include in your import file 'Residential Post Codes'", MsgBoxStyle.Information, Pc)

                Exit Sub

            End If

            If Postal_Suburb = -1 And Postal_Post = 0 Then

                MsgBox("You have chosen to load a 'Postal Suburb' without its post code. For a new suburb to be added to the Pastoral Care data base you must have a post code that goes with the suburb." & "" & Carriage_R_D & "If when loading the import data Pastoral Care finds the suburb already exists on file then the suburb import data will be included, if it doesn't exist then it will be ignored. To ensure all suburbs from your import file are included then include in your import file 'Postal Post Codes'", MsgBoxStyle.Information, Pc)

                Exit Sub

            End If

            If Residential_Suburb = 0 And Residential_Post = -1 Then

                MsgBox("You have chosen to load a 'Residential Post Code' without its Suburb. For a new post code to be added to the Pastoral Care data base you must have a suburb code that goes with the post code." & "" & Carriage_R_D & "If when loading the import data Pastoral Care finds the suburb already exists on file then the suburb import data will be included, if it doesn't exist then it will be ignored. To ensure all suburbs from your import file are included then include in your import file 'Residential Post Codes'", MsgBoxStyle.Information, Pc)

                Exit Sub

            End If

            If Postal_Suburb = 0 And Postal_Post = -1 Then

                MsgBox("You have chosen to load a 'Postal Post Code' without its suburb. For a new post code to be added to the Pastoral Care data base you must have a suburb that goes with the post code." & "" & Carriage_R_D & "If when loading the import data Pastoral Care finds the suburb already exists on file then the suburb import data will be included, if it doesn't exist then it will be ignored. To ensure all suburbs from your import file are included then include in your import file 'Postal Post Codes'", MsgBoxStyle.Information, Pc)

                Exit Sub

            End If

            ' Setting pass1 to -1 before Close makes the FormClosing handler skip Dispose, so the
            ' links and ticked lines are still held by the form after it closes.
            pass1 = -1

            Close()

        Catch ex As Exception

            err("Editor Import Btn_Begin", ex, "", 0)


        End Try

    End Sub

    ''' <summary>
    ''' Reverses a link. It parses the field name back out of "header ,(field)", returns it to the
    ''' top of Available with the number it carried, and restores the plain header text at the same
    ''' Import row.
    ''' </summary>
    Private Sub btn_unlink_Click(sender As Object, e As EventArgs) Handles btn_unlink.Click
        Try

            If Import.SelectedIndex = -1 Then

                MsgBox("Please choose which field you wish to unlink.", MsgBoxStyle.Information, Pc)

                Exit Sub

            End If

            Dim listitem2 As Integer

            Dim description As String

            listitem2 = Import.SelectedIndex

            description = ListDesc(Import, -1)

            Dim listitem As Integer

            listitem = ListItemD(Import, -1)

            ' A row with no comma has not been linked, so there is nothing to take apart.
            If InStr(description, ",") = 0 Then

                MsgBox("Nothing to unlink, you are yet to establish a link with your import data field.", MsgBoxStyle.Information, Pc)

                Exit Sub
            End If

            Dim pointer As Integer

            Dim textstring As String

            pointer = InStr(description, ",")

            ' For "Name ,(Surname)" the comma is at 6, so Mid starts at 8, past the comma and
            ' opening bracket, giving "Surname)".
            textstring = Mid(description, pointer + 2, Len(description) - pointer)

            ' Left1 is given one character fewer than "Surname)", so the closing bracket is cut
            ' off.
            textstring = Trim(Left1(textstring, Len(textstring) - 1))

            ListBuild(Available, textstring, listitem)

            ' The field is appended and then moved to index 0 by the same select, insert and
            ' remove steps, so unlinked fields reappear at the top of Available, not in their
            ' original order.
            Available.SelectedIndex = Available.Items.Count - 1

            Available.Items.Insert(0, Available.SelectedItem)

            Available.Items.RemoveAt(Available.Items.Count - 1)

            Available.SelectedIndex = -1

            ' Keeps the text before the comma, trimmed, so "Name ,(Surname)" goes back to "Name".
            description = Trim(Left1(description, pointer - 1))

            Import.Items.RemoveAt(listitem2)

            ' The restored header gets 0 as its number, as in Add_header, so Btn_begin_Click no
            ' longer counts it as linked.
            ListBuild(Import, description, 0)

            Import.SelectedIndex = Import.Items.Count - 1

            Import.Items.Insert(listitem2, Import.SelectedItem)

            Import.Items.RemoveAt(Import.Items.Count - 1)

            Import.SelectedIndex = listitem2

        Catch ex As Exception

            err("Editor Import Btn_unlink", ex, "", 0)

        End Try

    End Sub

    ''' <summary>
    ''' This handler is empty, so changing the People selection triggers nothing.
    ''' </summary>
    Private Sub People_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles People.SelectedIndexChanged


    End Sub
End Class
