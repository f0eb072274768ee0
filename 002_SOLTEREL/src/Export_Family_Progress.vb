''' <summary>
''' Writes the Family File export (PassA) from Master_Table (surname, name, surname_id, person_id,
''' position): one line per person with the fields checked in the owner Export's Family_file_export
''' list, headed as Export_remap names them. F_Comma gives plain commas, f_Comma_quote quoted
''' fields; Date_serial writes the birth date as a serial day number. Hidden values stay empty.
''' </summary>
Public Class Export_Family_Progress
    Dim Tables As New DataSet

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Export_Family_Progress_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Load_Table(name As String)
        Dim adapter As New OleDb.OleDbDataAdapter("SELECT * FROM [" & name & "];", adoconnection)
        adapter.Fill(Tables, name)
    End Sub

    Private Function First_Row(table As String, key As String, id As Object) As DataRow
        Dim rows() As DataRow = Tables.Tables(table).Select(key & "=" & Val(id))
        If rows.Length > 0 Then Return rows(0)
        Return Nothing
    End Function

    ''' <summary>The value of column, or "" where the row is missing or its hidden column is set.</summary>
    Private Function Field(row As DataRow, column As String, Optional hidden As String = "") As String
        If row Is Nothing Then Return ""
        If Len(hidden) > 0 AndAlso Val(MNS(row(hidden))) <> 0 Then Return ""
        Return Trim(MNS(row(column)))
    End Function

    Private Sub Export_Family_Progress_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        Try
            Application.DoEvents()
            CursorBusy()
            Dim owner_form As Export = CType(Owner, Export)
            For Each name As String In New String() {"tbl_address", "tbl_personal_details", "qry_suburb_load", "qry_occupation_report"}
                Load_Table(name)
            Next
            Dim q As String = ""
            If owner_form.f_Comma_quote.Checked = True Then q = Chr(34)
            Dim ids As New List(Of Integer)
            Dim heading As String = q & "Surname" & q & "," & q & "Given Name" & q
            For Each item As Object In owner_form.Family_file_export.CheckedItems
                Dim f As Common_ListItem.ItemData = CType(item, Common_ListItem.ItemData)
                ids.Add(f.Value1)
                heading = heading & "," & q & Export_remap.Field_Heading(f.Value1, f.Description) & q
            Next
            Dim objWriter As New System.IO.StreamWriter(PassA)
            objWriter.WriteLine(heading)
            ProgressBar.Maximum = Master_Table.Rows.Count
            For i As Integer = 0 To Master_Table.Rows.Count - 1
                ProgressBar.Value = i
                Application.DoEvents()
                Dim surname_id As Object = Master_Table.Rows(i)(2)
                Dim person As DataRow = First_Row("tbl_personal_details", "person_id", Master_Table.Rows(i)(3))
                Dim address As DataRow = First_Row("tbl_address", "surname_id", surname_id)
                Dim occupation As DataRow = First_Row("qry_occupation_report", "person_id", Master_Table.Rows(i)(3))
                Dim line As String = q & MNS(Master_Table.Rows(i)(0)) & q & "," & q & MNS(Master_Table.Rows(i)(1)) & q
                For Each id As Integer In ids
                    Dim value As String = ""
                    Select Case id
                        Case 1 : value = Field(person, "Title", "Title_hidden")
                        Case 2 : value = Choose(Val(Field(person, "Gender")) + 1, "", "Male", "Female")
                        Case 3 : value = Field(person, "middle_name", "middle_hidden")
                        Case 4 : value = Field(person, "other_surname", "surname_hidden")
                        Case 5
                            value = Field(person, "Birthdate", "birthdate_hidden")
                            If Len(value) > 0 Then
                                If owner_form.Date_serial.Checked = True Then value = CStr(CInt(CDate(value).ToOADate)) Else value = Date_Short_Time(value)
                            End If
                        Case 6, 7
                            Dim kind As String = IIf(id = 6, "res", "post")
                            Dim suburb() As DataRow = Tables.Tables("qry_suburb_load").Select("surname_id=" & Val(surname_id) & " AND Type=" & (id - 5))
                            If Field(address, kind & "_street", kind & "_hidden") <> "" Or suburb.Length > 0 Then
                                value = Trim(Field(address, kind & "_street") & " " & Field(address, kind & "_street2"))
                                If suburb.Length > 0 Then value = value & " " & Trim(MNS(suburb(0)("suburb")) & " " & MNS(suburb(0)("postcode_var")))
                                value = Trim(value & " " & Field(address, kind & "_state") & " " & Field(address, kind & "_country"))
                            End If
                        Case 19 : value = Trim(Field(address, "res_map", "Res_hidden") & " " & Field(address, "res_ref", "Res_hidden"))
                        Case 8 : value = Field(address, "phone", "phone_hidden")
                        Case 9 : value = Field(address, "Family_email", "Family_email_hidden")
                        Case 10 : value = Field(address, "family_Mobile", "family_mobile_hidden")
                        Case 11 : value = Field(address, "family_fax", "family_fax_hidden")
                        Case 13 : value = Field(person, "Mobile_Phone", "Mobile_hidden")
                        Case 14 : value = Field(person, "Personal_Email", "Email_hidden")
                        Case 15 : value = Field(person, "Business_Phone", "Bussiness_phone_hidden")
                        Case 16 : value = Field(person, "Business_Email", "Bussiness_email_hidden")
                        Case 17 : value = Field(person, "business_fax", "Bussiness_fax_hidden")
                        Case 18 : value = Field(occupation, "occupation", "Bussiness_hidden")
                    End Select
                    If q = "" Then value = Replace(value, ",", " ") Else value = Replace(value, Chr(34), "'")
                    line = line & "," & q & value & q
                Next
                objWriter.WriteLine(line)
            Next
            objWriter.Close()
            objWriter.Dispose()
        Catch ex As Exception
            err("Family File Export", ex, "", 0)
        End Try
        CursorFree()
        BeginInvoke(New MethodInvoker(AddressOf Close)) ' once Shown is over: Mono's ShowDialog throws on a form its FormClosing disposed during Shown
    End Sub
End Class
