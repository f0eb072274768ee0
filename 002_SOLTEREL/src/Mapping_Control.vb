''' <summary>
''' The Mapping window: shows an address and opens it on an online map (Show Map, in map, satellite or
''' hybrid view), as 005's Mapping_Control does for the directory's exported file; here the address
''' comes from the database. Callers set pass2 to the family (surname id) and read the residential
''' address (tbl_address with its suburb); with pass10 = 213 the registry windows ask instead for the
''' address of registry record pass1 of kind pass2 (1 commitment, 2 wedding - pass3 1 the groom, 2
''' the bride, as Registry_Marriage_Map leaves it - 3 funeral). A missing country or state falls back
''' to the Mapping Setup's (Tbl_google_map), which is asked for first when it has no country.
''' </summary>
Public Class Mapping_Control
    Dim street, street2, suburb, postcode, state, country As String

    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>The first row of a one-value query (the value as its one ? parameter), or Nothing.</summary>
    Private Function Read_Row(ByVal sql As String, ByVal id As Integer) As DataRow
        Dim ds As New DataSet
        Dim command As New OleDb.OleDbCommand(sql, adoconnection)
        command.Parameters.AddWithValue("@id", id)
        Dim adapter As New OleDb.OleDbDataAdapter(command)
        adapter.Fill(ds, "QRY_1")
        If ds.Tables("QRY_1").Rows.Count = 0 Then Return Nothing
        Return ds.Tables("QRY_1").Rows(0)
    End Function

    Private Function Text_Of(ByVal row As DataRow, ByVal column As String) As String
        If row Is Nothing OrElse Not row.Table.Columns.Contains(column) Then Return ""
        Return Trim(CStr(Vrow(row(column)) & ""))
    End Function

    Private Sub Mapping_Control_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            Dim record As Integer = pass1 ' the Mapping Setup answers in pass1
            OpenGSV("Tbl_google_map")
            If MaxrowsGSV = -1 OrElse Len(Trim(ViewGSV("Country", 0) & "")) = 0 Then
                Mapping_Setup.ShowDialog() : Mapping_Setup.Dispose()
                If pass1 = -1 Then Close() : Exit Sub
                OpenGSV("Tbl_google_map")
            End If
            Dim Map_country As String = If(MaxrowsGSV > -1, Trim(ViewGSV("Country", 0) & ""), "")
            Dim Map_State As String = If(MaxrowsGSV > -1, Trim(ViewGSV("State", 0) & ""), "")
            Dim name As String = ""
            Dim row As DataRow
            Dim suburb_row As DataRow = Nothing
            If pass10 = 213 Then
                Dim tables() As String = {"commitment", "marriage", "funeral"}
                Dim p As String = ""
                If pass2 = 2 Then p = If(pass3 = 2, "Bride_", "Groom_")
                row = Read_Row("SELECT * FROM [tbl_registry_" & tables(pass2 - 1) & "_table] WHERE [" & StrConv(tables(pass2 - 1), VbStrConv.ProperCase) & "_Record_id]=?;", record)
                name = Text_Of(row, p & "Given") & " " & Text_Of(row, p & "Surname")
                street = Text_Of(row, p & "Street1") : street2 = Text_Of(row, p & "Street2")
                state = Text_Of(row, p & "State") : postcode = Text_Of(row, p & "Post_Code")
                If row IsNot Nothing Then suburb_row = Read_Row("SELECT [suburb], [postcode] AS [postcode_var] FROM [tbl_suburb_setup] WHERE [suburb_id]=?;", Val(Text_Of(row, p & "Suburb_id")))
                country = ""
            Else
                row = Read_Row("SELECT * FROM [tbl_address] WHERE [surname_id]=?;", pass2)
                If row Is Nothing Then
                    MsgBox("No details exists to show the map for this family file", MsgBoxStyle.Information, Pc)
                    Close() : Exit Sub
                End If
                name = PassA
                street = Text_Of(row, "res_street") : street2 = Text_Of(row, "res_street2")
                state = Text_Of(row, "res_state") : country = Text_Of(row, "res_country")
                suburb_row = Read_Row("SELECT * FROM [Qry_suburb_load] WHERE [surname_id]=?;", pass2)
                postcode = Text_Of(suburb_row, "postcode_var")
            End If
            suburb = Text_Of(suburb_row, "suburb")
            If Len(postcode) = 0 Then postcode = Text_Of(suburb_row, "postcode_var")
            If Len(country) = 0 Then country = Map_country
            If Len(state) = 0 Then state = Map_State
            ' A single "&" in a Label is a mnemonic marker, so names are doubled.
            Current_address.Text = Replace(Trim(name), "&", "&&") & Carriage_R & street & Carriage_R &
                If(Len(street2) > 0, street2 & Carriage_R, "") & suburb & " " & postcode & Carriage_R & state & Carriage_R & country
        Catch ex As Exception
            err("mapping load", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Map_Click(sender As Object, e As EventArgs) Handles Btn_Map.Click
        If Len(street) = 0 Then
            MsgBox("A street name and number needs to be entered before a map can be displayed of the area", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If Len(suburb) = 0 Then
            MsgBox("A suburb needs to be entered before a map can be displayed of the area", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' m map, k satellite, h hybrid; New Zealand addresses use the New Zealand map site.
        Dim line As String = If(UCase(country) = "NEW ZEALAND", "http://maps.google.co.nz/maps?f=q&hl=en", "http://maps.google.com.au/maps?f=q&hl=en")
        line = line & If(Display2.Checked, "&t=k", If(Display3.Checked, "&t=h", "&t=m")) & "&q="
        Dim parts As New List(Of String)
        For Each part As String In {street, street2, suburb, postcode, state, country}
            If Len(part) > 0 Then parts.Add(System.Net.WebUtility.UrlEncode(part))
        Next
        line = Replace(line & String.Join("+", parts), " ", "+")
        Try
            Process.Start(line)
        Catch ex As Exception
            MsgBox("The map could not be opened in the web browser", MsgBoxStyle.Information, Pc)
        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Sub Mapping_Control_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono's ShowDialog throws on a dialog disposed while it is shown
    End Sub
End Class
