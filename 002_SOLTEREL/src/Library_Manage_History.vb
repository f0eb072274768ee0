''' <summary>
''' The loan history of the library's assets (qry_library_asset_history): who borrowed what, when,
''' and when it came back, narrowed by the text in Find_Text (title or name).
''' </summary>
Public Class Library_Manage_History
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Library_Manage_History_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Library_Manage_History_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Change_To_Arial_10_Font(History)
        Load_History()
    End Sub

    Sub Load_History()
        History.Rows.Clear()
        Dim find As String = UCase(Trim(Find_Text.Text))
        OpenSV("SELECT * FROM [qry_library_asset_history] WHERE [library_id] = " & library_id & " ORDER BY [Loan_Date] DESC;")
        For i As Integer = 0 To MaxRowSV
            Dim who As String = ViewSV("Name", i) & " " & ViewSV("Surname", i)
            If find <> "" AndAlso InStr(UCase(ViewSV("Title", i) & " " & who), find) = 0 Then Continue For
            History.Rows.Add(ViewSV("Asset_id", i), ViewSV("Title", i), who, Date_Short_Time(ViewSV("Loan_Date", i)), Date_Short_Time(ViewSV("Loan_Return", i)))
        Next
    End Sub

    Private Sub Find_Text_TextChanged(sender As Object, e As EventArgs) Handles Find_Text.TextChanged
        Load_History()
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
End Class
