''' <summary>
''' Shows the loan history of a chosen library in the Record grid, filtered by one person or by
''' every person in the People list, with a day count per loan. The Load event fills Manage_library
''' from the library-name query. While that runs, the loading flag stops the selection handlers from
''' reloading. Shown then sets both initial selections and calls load_list once. After that, each
''' change of library or person rebuilds the grid.
''' </summary>
Public Class Editor_Library
    Private Sub Editor_Library_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' Set to -1 while the combos are filled or preselected, so the SelectedIndexChanged handlers
    ''' skip load_list; 0 otherwise.
    ''' </summary>
    Dim loading As Integer
    Private Sub Editor_Library_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Change_To_Arial_10_Font(Record)
            loading = -1
            OpenSV("qry_library_name_load")


            For Cnt As Integer = 0 To MaxRowSV
                ComboBuild(Manage_library, ViewSV("library_name", Cnt), ViewSV("library_id", Cnt))
            Next
            loading = 0
        Catch ex As Exception
            err("Editor library Load event", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub Manage_library_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Manage_library.SelectedIndexChanged
        If loading <> -1 Then load_list()
    End Sub

    Private Sub People_SelectedIndexChanged(sender As Object, e As EventArgs) Handles People.SelectedIndexChanged
        If loading <> -1 Then load_list()
    End Sub

    Private Sub Editor_Library_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loading = -1
        If Manage_library.Items.Count > 0 Then Manage_library.SelectedIndex = 0
        ' Index 0 of People is treated by load_list as every person listed from index 1 on.
        People.SelectedIndex = 0
        loading = 0
        load_list()
    End Sub
    Sub load_list()
        Try
            Dim library As Integer
            If Manage_library.SelectedIndex = -1 Then Exit Sub
            Dim SQL_Where As String = ""
            Dim Cnt As Integer
            Dim person As Integer
            Record.Rows.Clear()
            ' For all people, the filter ORs each listed person id. For example, ids 3 and 7 give
            ' "( [person_id] = 3 OR [person_id] = 7 )", and Str adds a leading space before each
            ' number.
            If People.SelectedIndex = 0 Then
                For Pos As Integer = 1 To People.Items.Count - 1
                    person = ComboItemD(People, Pos)
                    If Cnt = 0 Then
                        SQL_Where = "[person_id] = " & Str(person)
                        Cnt = -1
                    Else
                        SQL_Where &= " OR [person_id] = " & Str(person)
                    End If
                Next
                SQL_Where = "( " & SQL_Where & " )"
            End If
            If People.SelectedIndex > 0 Then
                person = ComboItemD(People, -1)
                SQL_Where = "([person_id] = " & CStr(person) & ")"
            End If
            library = ComboItemD(Manage_library, -1)
            OpenSV("SELECT * FROM [qry_library_asset_history] where [library_id] = " & CStr(library) & " AND " & SQL_Where & ";")

            ' Cnt is reused here as the row index after serving as the first-term flag above.
            For Cnt = 0 To MaxRowSV
                Dim field5 As String = ViewSV("Name", Cnt)
                Dim field1 As String = ViewSV("asset_id", Cnt)
                Dim field2 As String = ViewSV("title", Cnt)
                Dim field3 As String = ViewSV("Loan_date", Cnt)
                Dim field4 As String = ViewSV("Loan_return", Cnt)
                Dim x As String
                ' Counts both the loan day and the return day: from 1 March to 3 March, DateDiff
                ' gives 2, plus 1 gives 3. The count is left blank unless both dates are present.
                If Len(field3) > 0 And Len(field4) > 0 Then
                    x = Str(DateDiff("d", field3, field4) + 1)
                Else
                    x = ""
                End If
                Record.Rows.Add(field5, field1, field2, field3, field4, x)
            Next
        Catch ex As Exception
            err("Editor library Load list", ex, "", 0)
        End Try
    End Sub
End Class
