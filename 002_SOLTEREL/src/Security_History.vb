Public Class Security_History
    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Public Sub New()


        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        'Scale the form.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Security_History_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Dim i As Integer
        Dim z1 As String
        Try
            DB_Family_Edit_Single.OpenSE("tbl_security_archive")
            If MaxRowSE > 400 Then
                For i = 0 To 200
                    DeleteRowSE(i)
                Next
                SaveSE()
                DB_Family_Edit_Single.OpenSE("tbl_security_archive")
            End If

            For i = MaxRowSE To 0 Step -1
                Dim row As Integer = Me.DataGridView1.Rows.Add()
                Me.DataGridView1.Rows(row).Cells(0).Value = ViewSE("User_person", i)
                Me.DataGridView1.Rows(row).Cells(1).Value = Common_Dates.Date_Long_Time(ViewSE("entered", i))
                Me.DataGridView1.Rows(row).Cells(2).Value = Common_Dates.Date_Long_Time(ViewSE("Exit", i))

            Next
            Change_To_Arial_10_Font(DataGridView1)



        Catch ex As Exception
            z1 = ""
            err("Security History", ex, z1, 0)
        End Try


    End Sub
    Private Sub Security_History_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
End Class
