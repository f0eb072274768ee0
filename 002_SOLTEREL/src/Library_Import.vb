' Lets the user pick a comma-separated library file, shows its header fields, and lets the user
' map each one to one of four fixed fields before the import goes ahead. Loading a file fills
' three lists: the header fields go into Import, each later record goes into People, and Available
' holds the fields not yet linked. Link and unlink move a field between Available and a tagged
' Import entry, and the numeric item data of that entry records the link. Begin needs at least one
' checked record and a link to Title, then sets pass1 to -1 and closes the form.
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports System.Text
Public Class Library_Import


    ''' <summary>
    ''' Dispose only runs while pass1 is still 0, so a close that follows a successful Begin leaves
    ''' the form undisposed here.
    ''' </summary>
    Private Sub Editor_Import_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If pass1 = 0 Then
            Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Automatic scaling is set before the controls are created, and rescaling is set up once they
    ''' exist.
    ''' </summary>
    Public Sub New()

        ' Apply scaling before any display
        Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        ''''''''''Setup rescale
        Scale_Mode_Rescale_Set(Me)

    End Sub
    ''' <summary>
    ''' Resets pass1 so that a plain close disposes the form, then fills the Available list with the
    ''' four target fields.
    ''' </summary>
    Private Sub Editor_Import_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try


            pass1 = 0

            Change_To_Arial_10_Font(People)

            '' Start Available_setup
            setup_Available()


        Catch ex As Exception
            err("Editor Import Load event", ex)
        End Try
    End Sub


    Private Sub btn_Load_Click(sender As Object, e As EventArgs) Handles btn_Load.Click

        Dim pth, comma, line As String
        Dim ftype As String

        Try

            Dim ofd As OpenFileDialog = New OpenFileDialog
            ofd.Filter = "All Files (*.*)|**"

            Dim clk = ofd.ShowDialog()
            If clk = DialogResult.Cancel Then
                Exit Sub
            End If

            ' The file type is taken from the last three characters of the path and upper-cased.
            If ofd.FileName IsNot Nothing Then
                pth = ofd.FileName
                ftype = UCase(Right1(pth, 3))
            Else
                Exit Sub
            End If

            If Len(pth) = 0 Then
                Exit Sub
            End If

            ' The lists are cleared and Available is rebuilt, so links from an earlier file do not
            ' carry over to the new one.
            Import.Items.Clear()

            People.Items.Clear()

            setup_Available()
            Dim Header As Integer

            Dim header_line As String = ""

            Dim r As StreamReader
            Dim ln As String
            Dim i, z, commax As Integer

            Try
                r = New StreamReader(pth, System.Text.Encoding.GetEncoding(1252))

                ' The reader runs to the end of the file, but only the first line is kept; Header
                ' turns -1 after that line so later lines are ignored.
                While r.Peek <> -1

                    ln = r.ReadLine

                    '''' To load the import header file take first available line found
                    If Header = 0 Then
                        Header = -1
                        header_line = ln
                    End If

                End While

                r.Close()
                r.Dispose()
            Catch ex As Exception
                ' A locked or unreadable file ends the load here, before any list is filled.
                MsgBox("Pastoral Care was unable to load in the import file, this could have happened because either the file is opened by another program or the file is corrupt.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End Try

            '''''''''''''''''' Check for at least one COMMA '''''''''''''''''''


            z = Len(header_line)

            ' Scans the header one character at a time and stops at the first comma; if none is
            ' found, commax stays 0.
            For i = 1 To z
                comma = (Mid(header_line, i, 1))
                If comma = "," Then
                    commax = 1
                    Exit For
                End If
            Next i

            ' With no comma, the form is closed and the controls are disabled, so no link or
            ' import can start on this file.
            If commax = 0 Then
                Close()
                MsgBox("Analysis of the header in this import file finds no comma separators exist. This import program will only support comma separated fields.", MsgBoxStyle.Information, Pc)
                import_off()
                Exit Sub
            End If

            ''''''''''''''''''

            Add_header(pth)

            '' Now load into list for linking 

            Header = 0


            ' The file is parsed again as delimited fields, so quoted commas inside a field are
            ' not treated as separators.
            Using reader As New TextFieldParser(pth, System.Text.Encoding.GetEncoding(1252))

                reader.TextFieldType = FieldType.Delimited
                reader.SetDelimiters(",")

                Dim cells As String()

                Dim field As String

                line = ""

                While Not reader.EndOfData

                    cells = reader.ReadFields

                    line = ""

                    ' Each record becomes one string, with "#/#" after every field, trailing one
                    ' included; for example, fields A and B give "A#/#B#/#".
                    For Each field In cells
                        line = line & field & "#/#"
                    Next

                    ' The first record is the header, which Add_header has already handled, so it
                    ' is skipped and only data rows reach People.
                    If Header = 0 Then
                        Header = -1
                    Else
                        ListBuild(People, line, 0)
                    End If

                End While

            End Using

            '''' Finish with import functions

            import_on()

        Catch ex As Exception
            err("Library Editor Import Btn_Load", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Reads only the first record of the file and adds each field to Import with item data 0,
    ''' which marks it as not linked.
    ''' </summary>
    Public Sub Add_header(ByVal fl As String)

        Using tbl As New TextFieldParser(fl, System.Text.Encoding.GetEncoding(1252))

            tbl.TextFieldType = FieldType.Delimited
            tbl.SetDelimiters(",")

            Dim cells1 As String()

            Dim field1 As String

            cells1 = tbl.ReadFields

            For Each field1 In cells1
                ListBuild(Import, field1, 0)
            Next

        End Using
    End Sub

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

    Private Sub Btn_choose_Click(sender As Object, e As EventArgs) Handles Btn_choose.Click

        ' Check each box
        Dim i As Integer
        ' Ticks every record in People, so all of them are picked for import.
        For i = 0 To People.Items.Count - 1
            People.SetItemChecked(i, True)
        Next i

    End Sub


    ''' <summary>
    ''' The item data numbers 1 to 4 identify each target field; Begin looks for 2 to confirm that
    ''' Title is linked.
    ''' </summary>
    Public Sub setup_Available()

        ''''''''' Must match desc/itemd
        Try

        Available.Items.Clear()
        ListBuild(Available, "ISBN", 1)
        ListBuild(Available, "Title", 2)
        ListBuild(Available, "Author", 3)

        ListBuild(Available, "Comment", 4)

        Catch ex As Exception
            err("Library Editor Import setup", ex)
        End Try
    End Sub

    Private Sub btn_link_Click(sender As Object, e As EventArgs) Handles btn_link.Click

        Try

            Dim id, idx As Integer
            Dim desc, idesc As String


            If Available.SelectedIndex = -1 Then
                MsgBox("Please choose a " & Pc & " Field that is available to link with your data fields.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Import.SelectedIndex = -1 Then
                MsgBox("Please choose one of your available fields in the import file to link a " & Pc & " field to.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            idx = Import.SelectedIndex

            ' A linked entry contains ",(" followed by the target name, so this check stops a
            ' field from being linked twice.
            idesc = CommonClass.ListDesc(Import)

            If InStr(idesc, ",(") > 0 Then
                MsgBox("A link has already been established between a " & Pc & " field and your import data field", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' The Import entry and the chosen Available entry are both removed; the linked text is
            ' rebuilt and carries the item data of the Available entry.
            Import.Items.RemoveAt(idx)

            desc = CommonClass.ListDesc(Available)
            id = CommonClass.ListItemD(Available)

            Available.Items.RemoveAt(Available.SelectedIndex)  ' Delete out the item selected
            ' For example, header "Book Name" linked to Title (id 2) becomes "Book Name ,(Title)"
            ' with item data 2.
            Dim newl As String = idesc & " ,(" & desc & ")"
            ListBuild(Import, newl, id)

            ' ListBuild appends at the end, so the new entry is selected, inserted again at its
            ' old position, and the appended copy is removed; this keeps the header order.
            Import.SelectedIndex = Import.Items.Count - 1
            Import.Items.Insert(idx, Import.SelectedItem)
            Import.Items.RemoveAt(Import.Items.Count - 1)

            Import.SelectedIndex = idx


        Catch ex As Exception
            err("Library Editor Import Link", ex)
        End Try
    End Sub

    Private Sub Btn_begin_Click(sender As Object, e As EventArgs) Handles Btn_begin.Click

        Dim imp, t, ttl As Integer

        Try

            ''''''''''''''''''''' Check persons are ticked

            For i As Integer = 0 To People.Items.Count - 1
                ' imp turns -1 at the first ticked record; if it stays 0, nothing was chosen.
                If People.GetItemChecked(i) Then
                    imp = -1
                    Exit For
                End If
            Next i

            If imp = 0 Then
                MsgBox("Please select which Library files you wish to import first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ''''''''''''''''''' Make sure there is a title field

            For i As Integer = 0 To Import.Items.Count - 1
                ' It is only important to check the "D" value
                t = CInt(CommonClass.ListItemD(Import, i))
                ' Only the item data is checked; a value of 2 means some header field is linked to
                ' Title.
                If CommonClass.ListItemD(Import, i) = 2 Then
                    ttl = -1
                End If

            Next i

            If ttl = 0 Then
                MsgBox("To import a Library item file you must have the Pastoral Care 'Title' linked to a title field in the import file", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' Setting pass1 to -1 before Close stops the FormClosing handler from disposing the
            ' form.
            pass1 = -1
            Close()

        Catch ex As Exception
            err("Library Editor Import Btn_Begin", ex)
        End Try
    End Sub

    Private Sub btn_unlink_Click(sender As Object, e As EventArgs) Handles btn_unlink.Click

        Try

            Dim id, idx, pos As Integer
            Dim desc As String


            If Import.SelectedIndex = -1 Then
                MsgBox("Please choose which field you wish to unlink.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            idx = Import.SelectedIndex
            desc = CommonClass.ListDesc(Import)
            id = CommonClass.ListItemD(Import)

            ' Item data 0 means the entry was never linked, so there is nothing to return to
            ' Available.
            If id = 0 Then
                MsgBox("Nothing to unlink, you are yet to establish a link with your import data field.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' We need to find the triplet (,(
            pos = InStrRev(desc, ",(")


            Dim brack As String
            ' For "Book Name ,(Title)" pos is 11; Mid from 13 gives "Title)", and dropping the
            ' last character and trimming gives "Title".
            brack = Mid(desc, pos + 2, Len(desc) - pos)
            brack = Trim(Left1(brack, Len(brack) - 1))

            CommonClass.ListBuild(Available, brack, id)

            ' The returned field is moved to the top of Available rather than back to its first
            ' position, and the selection is then cleared.
            Available.SelectedIndex = Available.Items.Count - 1
            Available.Items.Insert(0, Available.SelectedItem)
            Available.Items.RemoveAt(Available.Items.Count - 1)
            Available.SelectedIndex = -1

            ' Now restore the data field to its original self
            desc = Trim(Left1(desc, pos - 1))

            Import.Items.RemoveAt(idx)
            ListBuild(Import, desc, 0)

            ' The same append, reinsert and remove sequence as in linking puts the restored entry
            ' back at idx with item data 0.
            Import.SelectedIndex = Import.Items.Count - 1
            Import.Items.Insert(idx, Import.SelectedItem)
            Import.Items.RemoveAt(Import.Items.Count - 1)

            Import.SelectedIndex = idx


        Catch ex As Exception
            err("Library Editor Import Btn_unlink", ex)
        End Try
    End Sub

    Private Sub People_SelectedIndexChanged(sender As Object, e As EventArgs) Handles People.SelectedIndexChanged

    End Sub
End Class
