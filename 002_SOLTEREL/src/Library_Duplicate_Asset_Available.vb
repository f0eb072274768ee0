''' <summary>
''' Shows a dialog listing the library assets with Status 1 that match the condition in PassA, in
''' the Copy_Assets grid. The user's Yes or No answer is handed back through the shared pass1 value
''' before the form closes.
''' </summary>
Public Class Library_Duplicate_Asset_Available


    '*************************
    '** Form Close Handling **
    '*************************
    Private Sub Library_Duplicate_Asset_Available_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    '******************************
    '** Initialize Control **
    '******************************
    Public Sub New()
        ' Auto scaling is set before InitializeComponent and rescaling after it, so both steps
        ' wrap the designer's control creation.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Library_Duplicate_Asset_Available_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim id As Integer
            Dim Title As String
            Dim ISBN$

            ' PassA is joined into the WHERE clause as raw SQL text, so it must already be a valid
            ' condition before this form loads.
            DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_Library_asset] WHERE (" & PassA & ") AND [Status]=1;")
            ' MaxRowSV is an inclusive upper bound. The loop reads rows 0 through MaxRowSV.
            For iC = 0 To MaxRowSV
                id = DB_Family_View_Single.ViewSV("asset_id", iC)
                Title = DB_Family_View_Single.ViewSV("title", iC)
                ISBN = DB_Family_View_Single.ViewSV("ISBN", iC)
                ' The cell order id, ISBN, Title must match the grid's column order.
                Copy_Assets.Rows.Add(New Object() {id, ISBN, Title})
            Next

        Catch ex As Exception
            Dim caption$ = ""
            err("Library Duplicate Asset Load", ex, caption, 0)
        End Try
    End Sub

    Private Sub Btn_No_Click(sender As Object, e As EventArgs) Handles Btn_No.Click
        ' A value of -1 tells the caller the user chose No.
        pass1 = -1
        Close()
    End Sub

    Private Sub Btn_Yes_Click(sender As Object, e As EventArgs) Handles Btn_Yes.Click
        ' A value of 0 tells the caller the user chose Yes.
        pass1 = 0
        Close()
    End Sub
End Class
