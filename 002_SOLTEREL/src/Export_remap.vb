''' <summary>
''' The headings of the Family File export's fields (Export's Family_file_export list), kept as
''' "id=heading" lines in Export_Remap.dat beside the settings. Export_Family_Progress writes the
''' heading given here, or the field's own name where none is given.
''' </summary>
Public Class Export_remap
    Dim Headings As New Dictionary(Of Integer, String)
    Dim loading As Integer

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>The heading of field id: the remapped one, or the given name.</summary>
    Public Shared Function Field_Heading(id As Integer, name As String) As String
        If System.IO.File.Exists(local_setting_path & "Export_Remap.dat") Then
            For Each line As String In System.IO.File.ReadAllLines(local_setting_path & "Export_Remap.dat")
                Dim p As Integer = InStr(line, "=")
                If p > 1 AndAlso Val(Left1(line, p - 1)) = id AndAlso Len(Mid(line, p + 1)) > 0 Then Return Mid(line, p + 1)
            Next
        End If
        Return name
    End Function

    Private Sub Export_remap_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The fields are those of the open Export window that the Remap button was pressed in.
        Dim export_form As Export = Nothing
        For Each open_form As Form In Application.OpenForms
            If TypeOf open_form Is Export Then export_form = CType(open_form, Export)
        Next
        If export_form Is Nothing Then Exit Sub
        For Each item As Object In export_form.Family_file_export.Items
            Dim field As Common_ListItem.ItemData = CType(item, Common_ListItem.ItemData)
            Field_List.Items.Add(New Common_ListItem.ItemData(field.Description, field.Value1))
            Headings(field.Value1) = Field_Heading(field.Value1, field.Description)
        Next
        If Field_List.Items.Count > 0 Then Field_List.SelectedIndex = 0
    End Sub

    Private Sub Field_List_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Field_List.SelectedIndexChanged
        If Field_List.SelectedIndex = -1 Then Exit Sub
        loading = -1
        Heading.Text = Headings(CType(Field_List.SelectedItem, Common_ListItem.ItemData).Value1)
        loading = 0
    End Sub

    Private Sub Heading_TextChanged(sender As Object, e As System.EventArgs) Handles Heading.TextChanged
        If loading = -1 Or Field_List.SelectedIndex = -1 Then Exit Sub
        Headings(CType(Field_List.SelectedItem, Common_ListItem.ItemData).Value1) = Replace(Replace(Heading.Text, ",", " "), Chr(34), "'")
    End Sub

    Private Sub Btn_Reset_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Reset.Click
        If Field_List.SelectedIndex = -1 Then Exit Sub
        Heading.Text = CType(Field_List.SelectedItem, Common_ListItem.ItemData).Description
    End Sub

    Private Sub Btn_Save_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Save.Click
        Dim lines As New List(Of String)
        For Each pair As KeyValuePair(Of Integer, String) In Headings
            lines.Add(pair.Key & "=" & Trim(pair.Value))
        Next
        System.IO.File.WriteAllLines(local_setting_path & "Export_Remap.dat", lines.ToArray())
        Me.Close()
    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Export_remap_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
End Class
