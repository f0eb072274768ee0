''' <summary>
''' Fills a grid with asset records when the form is first shown. Find_Duplicate_Assets supplies the
''' search text, which becomes the WHERE clause of a query on Tbl_Library_asset. Each result row is
''' converted to display text and added to Copy_Assets.
''' </summary>
Public Class Library_View_Copies

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Library_View_Copies_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The two scaling calls bracket InitializeComponent, one running before the controls are
    ''' created and one after.
    ''' </summary>
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Library_View_Copies_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Common_Scaling.Change_To_Arial_10_Font(Copy_Assets)
    End Sub

    Private Sub Library_View_Copies_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim ISBN As String = ""
        Dim Action As String = ""
        Dim Added As String = ""
        Dim Title As String = ""
        Dim wStr As String = ""
        Dim StrResults As String = ""
        Dim strSearch As String = ""

        Try
            Dim wLevel As Integer = Startup_Shutdown.pass1
            Dim wCount As Integer
            Dim asset_id As Integer
            ' strSearch starts empty and is spliced into the query below, so this call is what
            ' supplies the search condition.
            Call Find_Duplicate_Assets(wStr, wLevel, strSearch, wCount, StrResults)
            OpenSV("SELECT * FROM [Tbl_Library_asset] WHERE " + strSearch + ";")
            ' The upper bound is inclusive, so MaxRowSV is the last row index rather than a row
            ' count.
            For i = 0 To MaxRowSV
                asset_id = ViewSV("asset_id", i)
                ISBN = ViewSV("ISBN", i)
                Added = Date_Short_Time(ViewSV("Date1", i))
                Title = ViewSV("title", i)
                ' Action is declared outside the loop, so a status outside 1 to 6 keeps the
                ' previous row's text, or empty text on the first row.
                Select Case ViewSV("status", i)
                    Case 1
                        Action = "On Shelf"
                    Case 2
                        Action = "On Loan"
                    Case 3
                        Action = "On Hold"
                    Case 4
                        Action = "In Repair"
                    Case 5
                        Action = "Lost"
                    Case 6
                        Action = "Archived"
                End Select
                Dim Edition As String
                ' An edition of 0 shows as P; any other value shows as C.
                If ViewSV("edition", i) = 0 Then
                    Edition = "P"
                Else
                    Edition = "C"
                End If
                ' Values are added by position, so their order must match the grid's column order.
                Copy_Assets.Rows.Add(asset_id, ISBN, Edition, Action, Added, Title)
            Next
        Catch ex As Exception
            Dim strMessage As String
            strMessage = ""
            Call err("Library Display Asset Copies", ex, strMessage, 0)
        End Try
    End Sub

    Private Sub Copy_Assets_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Copy_Assets.CellContentClick

    End Sub
End Class
