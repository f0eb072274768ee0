''' <summary>
''' Writes a mailing list to the file at PassA while a progress bar advances, using the options on
''' the owning Export form. When the form is shown it writes a header row and then walks
''' Master_Table. With Mail_in checked it writes one line per row; otherwise it gathers consecutive
''' rows that share a family id into one household line with primary, spouse and children names.
''' Save_family_details formats and writes each line, looking up titles, addresses and suburbs by
''' id, and the working arrays, names and titles are reset after every line it writes. The form then
''' closes itself once Shown has returned.
''' </summary>
Public Class Export_Mailing_Progress
    Private person_positions() As Integer
    Private person_name() As String
    Private personal_details_position As Integer
    ''' <summary>
    ''' Disposes the form as it closes, so it is not reused after one export.
    ''' </summary>
    Private Sub Tagging_Process_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' The scaling mode is set before InitializeComponent builds the controls, and the rescale is
    ''' applied after they exist.
    ''' </summary>
    Public Sub New()

        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Directory_Process_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' Does the whole export when the form is shown, so the progress bar is visible while rows are
    ''' processed.
    ''' </summary>
    Private Sub Directory_Process_Shown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Shown
        Try
            Dim timestart As Integer
            Dim chr_form_1 As String
            Dim chr_form_2, chr_form As String
            Dim current_family_id, rst_return, empty_fam As Integer
            Dim surname, person_nm1, person_nm2, name1_title, name2_title As String
            Dim returned_person_pos, returned_person_id As Integer
            Dim returned_person_name As Object
            Dim person_position As Integer
            CursorBusy()
            ' Stores the start time plus half a second as an Integer; the wait loop near the end
            ' keeps the window up until timer() passes this mark.
            timestart = timer()
            timestart = timestart + 0.5

            'open DB_Family_Edit single.bas table
            DB_Family_Edit_Single.OpenSE("tbl_address")
            DB_Family_Edit_Single2.OpenSE2("tbl_Personal_details")
            DB_Family_Edit_Single3.OpenSE3("Qry_suburb_load")
            ' Sets the field delimiters. In comma mode a field is written as Smith, and in quoted
            ' mode as "Smith", so chr_form_1 opens a field and chr_form_2 closes it with the
            ' comma.
            If CType(Owner, Export).mailing_comma.Checked = True Then
                chr_form_1 = ""
                chr_form_2 = ","
            Else
                chr_form_1 = Chr(34)
                chr_form_2 = Chr(34) + ","
            End If
            ' Removes any earlier export at PassA before the writer opens the path.
            If System.IO.File.Exists(PassA) Then
                ' Delete specific file.
                System.IO.File.Delete(PassA)
            End If

            Dim objWriter As New System.IO.StreamWriter(PassA)
            ' The header columns must match the field order that Save_family_details writes for
            ' the same option: nine columns per person, or twelve per household.
            If CType(Owner, Export).Mail_in.Checked = True Then
                chr_form = chr_form_1 _
                        & "Surname" + chr_form_2 _
                        & chr_form_1 _
                        & "Given Name" + chr_form_2 _
                        & chr_form_1 _
                        & "Title" + chr_form_2 _
                        & chr_form_1 _
                        & "Street line 1" + chr_form_2 _
                        & chr_form_1 _
                        & "Street line 2" + chr_form_2 _
                        & chr_form_1 _
                        & "Suburb" + chr_form_2 _
                        & chr_form_1 _
                        & "Post Code" + chr_form_2 _
                        & chr_form_1 _
                        & "State" + chr_form_2 _
                        & chr_form_1 _
                        & "Country" + chr_form_2
            Else
                chr_form = chr_form_1 _
                       & "Surname" + chr_form_2 _
                       & chr_form_1 _
                       & "Primary Name" + chr_form_2 _
                       & chr_form_1 _
                       & "Spouse Name" + chr_form_2 _
                       & chr_form_1 _
                       & "Primary Title" + chr_form_2 _
                       & chr_form_1 _
                       & "Spouse Title" + chr_form_2 _
                       & chr_form_1 _
                       & "Children Names" + chr_form_2 _
                       & chr_form_1 _
                       & "Street Line 1" + chr_form_2 _
                       & chr_form_1 _
                       & "Street Line 2" + chr_form_2 _
                       & chr_form_1 _
                       & "Suburb" + chr_form_2 _
                       & chr_form_1 _
                       & "Post Code" + chr_form_2 _
                       & chr_form_1 _
                       & "State" + chr_form_2 _
                       & chr_form_1 _
                       & "Country" + chr_form_2

            End If
            ' Every header field ends with chr_form_2, so keeping length minus one cuts the final
            ' comma off the row.
            chr_form = Left1(chr_form, Len(chr_form) - 1)
            objWriter.WriteLine(chr_form)

            rst_return = 0
            current_family_id = 0
            empty_fam = 0
            surname = ""
            person_nm1 = ""
            person_nm2 = ""
            name1_title = ""
            name2_title = ""
            ' ReDim (100) gives indices 0 to 100, which is the range the children loop in
            ' Save_family_details reads. person_positions and person_name are parallel arrays
            ' indexed by member order within the family.
            ReDim person_positions(100)
            ReDim person_name(100)
            returned_person_pos = 0
            personal_details_position = 0

            ' Math.Max keeps Maximum at 0 when the table is empty instead of -1.
            ProgressBar.Maximum = Math.Max(0, Master_Table.Rows.Count - 1)
            For i = 0 To Master_Table.Rows.Count - 1
                ' Master_Table columns are read as 0 surname, 1 given name, 2 family id, 3 person
                ' id and 4 position within the family.
                rst_return = Master_Table.Rows(i)(2)
                ProgressBar.Value = i
                ProgressBar.Refresh()
                ' Lets the progress bar repaint and the UI respond during a long export.
                System.Windows.Forms.Application.DoEvents()

                ' Individual mode writes this row straight away, using its own family id to look
                ' up the address.
                If CType(Owner, Export).Mail_in.Checked = True Then
                    current_family_id = rst_return
                    surname = Master_Table.Rows(i)(0)
                    person_nm1 = Master_Table.Rows(i)(1)
                    returned_person_id = Master_Table.Rows(i)(3)
                    person_positions(0) = Master_Table.Rows(i)(4)
                    person_name(0) = Master_Table.Rows(i)(1)
                    ' The title is used only when the matching person row has Title_hidden equal
                    ' to 0; otherwise name1_title stays empty.
                    returned_person_name = dtset_s_e2.Tables("QRY_1").select("person_id=" + CStr(returned_person_id))
                    If returned_person_name.length > 0 Then
                        If Val(returned_person_name(0).Item("Title_hidden").ToString) = 0 Then
                            name1_title = DB_Common.Vrow(returned_person_name(0).Item("Title"))
                        End If
                    End If
                    Call Save_family_details(surname, current_family_id, person_nm1, person_nm2, name1_title, name2_title, person_name, person_positions, chr_form_2, chr_form_1, objWriter)
                    ' Clears the shared state so the next row starts with no name or title from
                    ' this one.
                    ReDim person_positions(100)
                    ReDim person_name(100)
                    person_nm1 = ""
                    person_nm2 = ""
                    name1_title = ""
                    name2_title = ""
                Else
                    ' empty_fam marks the first row, which seeds current_family_id so that no
                    ' empty family is flushed before any data is read.
                    If empty_fam = 0 Then
                        current_family_id = rst_return
                        empty_fam = -1
                    End If
                    ' Runs at most twice. On a change of family id it writes the previous
                    ' household and adopts the new id, and then the next pass exits. Rows must
                    ' therefore be grouped by family id, because a family split across the table
                    ' is written as two lines.
                    Do
10:                     If rst_return = current_family_id Then
                            Exit Do
                        Else
                            Call Save_family_details(surname, current_family_id, person_nm1, person_nm2, name1_title, name2_title, person_name, person_positions, chr_form_2, chr_form_1, objWriter)
                            current_family_id = rst_return
                            ReDim person_positions(100)
                            ReDim person_name(100)
                            person_nm1 = ""
                            person_nm2 = ""
                            name1_title = ""
                            name2_title = ""
                            returned_person_pos = 0
                        End If
                    Loop
                    ' Position 1 fills the primary name and title, and position 2 fills the
                    ' spouse; higher positions count as children only through the arrays below.
                    person_position = Master_Table.Rows(i)(4)
                    returned_person_id = Master_Table.Rows(i)(3)
                    If person_position = 1 Then
                        person_nm1 = Master_Table.Rows(i)(1)
                        returned_person_name = dtset_s_e2.Tables("QRY_1").select("person_id=" + CStr(returned_person_id))
                        If returned_person_name.length > 0 Then
                            If Val(returned_person_name(0).Item("Title_hidden").ToString) = 0 Then
                                name1_title = DB_Common.Vrow(returned_person_name(0).Item("Title"))
                            End If
                        End If
                    End If
                    If person_position = 2 Then
                        person_nm2 = Master_Table.Rows(i)(1)
                        returned_person_name = dtset_s_e2.Tables("QRY_1").select("person_id=" + CStr(returned_person_id))
                        If returned_person_name.length > 0 Then
                            If Val(returned_person_name(0).Item("Title_hidden").ToString) = 0 Then
                                name2_title = DB_Common.Vrow(returned_person_name(0).Item("Title"))
                            End If
                        End If
                    End If
                    ' Every member is also added to the arrays in arrival order, for example a
                    ' family with positions 1, 2, 3 and 4 fills indices 0 to 3.
                    person_positions(returned_person_pos) = Master_Table.Rows(i)(4)
                    person_name(returned_person_pos) = Master_Table.Rows(i)(1)
                    returned_person_pos = returned_person_pos + 1
                    surname = Master_Table.Rows(i)(0)
                End If
            Next i
            ' Family mode writes a household only when the next family starts, so the last
            ' household is written here after the loop.
            If CType(Owner, Export).Mail_family.Checked = True Then
                Call Save_family_details(surname, current_family_id, person_nm1, person_nm2, name1_title, name2_title, person_name, person_positions, chr_form_2, chr_form_1, objWriter)
            End If
            ProgressBar.Value = ProgressBar.Maximum
            ProgressBar.Refresh()
            System.Windows.Forms.Application.DoEvents()
            ' Pumps events until timer() moves past the stored mark. The second test also ends the
            ' wait if timer() falls more than two below the mark.
            Do While timestart >= timer() And timer() >= timestart - 2
                System.Windows.Forms.Application.DoEvents()
            Loop
            objWriter.Close()
            objWriter.Dispose()
            CursorFree()
            ' Also runs on the error path below, so the form closes whether or not the export
            ' succeeds.
            BeginInvoke(New MethodInvoker(AddressOf Close)) ' once Shown is over: Mono's ShowDialog throws on a form its FormClosing disposed during Shown

        Catch ex As Exception

            Dim ProcName As String
            ProcName = ""
            err("Export Mailing list Shown window", ex, ProcName, 0)
            BeginInvoke(New MethodInvoker(AddressOf Close))
        End Try
    End Sub
    ''' <summary>
    ''' Builds and writes one output line for family sur_id. front_chr and back_chr are the field
    ''' delimiters, and the arrays must span indices 0 to 100.
    ''' </summary>
    Public Sub Save_family_details(ByVal surname As String, ByVal sur_id As Integer, ByVal nm1 As String, ByVal nm2 As String, _
                        ByVal ttl1 As String, ByVal ttl2 As String, ByVal person_name() As String, ByVal Person_pos() As Integer, ByVal back_chr As String, ByVal front_chr As String, ByVal objWriter As System.IO.StreamWriter)
        Dim add_line1, add_line2, add_line4, add_line_5, sub_val, post_code As String
        Dim add_line1P, add_line2P, add_line4P, add_line_5P, sub_valP, post_codeP As String
        add_line1 = ""
        add_line2 = ""
        add_line4 = ""
        add_line_5 = ""
        sub_val = ""
        post_code = ""
        add_line1P = ""
        add_line2P = ""
        add_line4P = ""
        add_line_5P = ""
        sub_valP = ""
        post_codeP = ""
        Dim returned_address, rtn_subrb As Object
        ' Expects at least one address row for sur_id and reads only the first.
        returned_address = dtset_s_e.Tables("QRY_1").select("surname_id = " + CStr(sur_id))
        ' When the residential address is not hidden, its street, state and country are used, and
        ' the suburb and postcode come from the suburb row of type 1. A hidden address, or a
        ' missing suburb row, becomes empty delimited fields so the column count stays the same.
        If Val(returned_address(0).Item("res_hidden").ToString) = 0 Then
            add_line1 = front_chr & DB_Common.Vrow(returned_address(0).Item("res_street")) & back_chr
            add_line2 = front_chr & DB_Common.Vrow(returned_address(0).Item("res_street2")) & back_chr
            add_line4 = front_chr & DB_Common.Vrow(returned_address(0).Item("res_state")) & back_chr
            add_line_5 = front_chr & DB_Common.Vrow(returned_address(0).Item("res_country")) & back_chr
            rtn_subrb = dtset_s_e3.Tables("QRY_1").select("surname_id = " + CStr(sur_id) + " AND type = 1")
            If rtn_subrb.length > 0 Then
                sub_val = front_chr & DB_Common.Vrow(rtn_subrb(0).Item("suburb")) & back_chr
                post_code = front_chr & DB_Common.Vrow(rtn_subrb(0).Item("postcode_var")) & back_chr
            Else
                sub_val = front_chr + back_chr
                post_code = front_chr + back_chr
            End If
        Else
            add_line1 = front_chr + back_chr
            add_line2 = front_chr + back_chr
            add_line4 = front_chr + back_chr
            add_line_5 = front_chr + back_chr
            sub_val = front_chr + back_chr
            post_code = front_chr + back_chr
        End If

        ' Builds the postal address the same way, taking the suburb from the row of type 2.
        If Val(returned_address(0).Item("post_hidden").ToString) = 0 Then
            add_line1P = front_chr & DB_Common.Vrow(returned_address(0).Item("post_street")) & back_chr
            add_line2P = front_chr & DB_Common.Vrow(returned_address(0).Item("post_street2")) & back_chr
            add_line4P = front_chr & DB_Common.Vrow(returned_address(0).Item("post_state")) & back_chr
            add_line_5P = front_chr & DB_Common.Vrow(returned_address(0).Item("post_country")) & back_chr
            rtn_subrb = dtset_s_e3.Tables("QRY_1").select("surname_id = " + CStr(sur_id) + " AND type = 2")
            If rtn_subrb.length > 0 Then
                sub_valP = front_chr & DB_Common.Vrow(rtn_subrb(0).Item("suburb")) & back_chr
                post_codeP = front_chr & DB_Common.Vrow(rtn_subrb(0).Item("postcode_var")) & back_chr
            Else
                sub_valP = front_chr + back_chr
                post_codeP = front_chr + back_chr
            End If
        Else
            add_line1P = front_chr + back_chr
            add_line2P = front_chr + back_chr
            add_line4P = front_chr + back_chr
            add_line_5P = front_chr + back_chr
            sub_valP = front_chr + back_chr
            post_codeP = front_chr + back_chr
        End If
        Dim line1L, line2L, line3L, line4L, line5L, line6L As String
        ' Uses the postal address when its first street line holds more than bare delimiters. In
        ' quoted mode an empty street gives "", which has length 3, the same as the delimiter
        ' pair, so the residential address is used.
        If Len(add_line1P) > Len(front_chr + back_chr) Then
            line1L = add_line1P
            line2L = add_line2P
            line3L = sub_valP
            line4L = post_codeP
            line5L = add_line4P
            line6L = add_line_5P
        Else
            line1L = add_line1
            line2L = add_line2
            line3L = sub_val
            line4L = post_code
            line5L = add_line4
            line6L = add_line_5
        End If


        Dim chr_form As String
        If CType(Owner, Export).Mail_in.Checked = True Then
            ' The name and title fields are joined with a bare comma and no front_chr or back_chr;
            ' only the address fields carry the delimiters.
            chr_form = surname + "," + nm1 + "," + ttl1 + "," + line1L + line2L + line3L + line4L + line5L + line6L
        Else
            Dim children_list As String
            children_list = ""
            ' Collects members at positions above 2 that have names. Unfilled slots hold position
            ' 0 and are skipped, so positions 1, 2, 3 and 4 named Ann, Bob, Cy and Di give "Cy
            ' Di,".
            For i As Integer = 0 To 100
                If Person_pos(i) > 2 Then
                    If Len(person_name(i)) > 0 Then
                        children_list = children_list & person_name(i) & " "
                    End If
                End If
            Next i
            children_list = Trim(children_list) & ","
            chr_form = surname + "," + nm1 + "," + nm2 + "," + ttl1 + "," + ttl2 + "," + children_list + line1L + line2L + line3L + line4L + line5L + line6L

        End If
        ' The last address field ends with back_chr, so dropping the final character removes the
        ' trailing comma before the line is written.
        chr_form = Left1(chr_form, Len(chr_form) - 1)
        objWriter.WriteLine(chr_form)

    End Sub
End Class
