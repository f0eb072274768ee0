''' <summary>
''' Fills a list with every non-blank "Used_By" value from the "Qry_Asset_Used_By" query when the
''' form loads, then hands the chosen entry back through PassA. Double-clicking an entry runs the
''' same path as the OK button, and Cancel sets pass3 to -1 instead.
''' </summary>
Public Class Asset_Find_Used_By
    Dim loading As Integer

    Public Sub New()

        Common_Scaling.Scale_Mode_Auto_Set(Me)     'Scaling

        ' This call is required by the designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)        'Scaling
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Registry_Family_Add_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub Registry_Family_Add_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            DB_Family_View_Single.OpenSV("Qry_Asset_Used_By")

            ' The loop bound is inclusive, so rows 0 through MaxRowSV are read.
            For looprow As Integer = 0 To Startup_Shutdown.MaxRowSV
                ' Values that are empty or only spaces are skipped.
                If Len(Trim(DB_Family_View_Single.ViewSV("Used_By", looprow))) > 0 Then
                    CommonClass.ListBuild(Available_Members, DB_Family_View_Single.ViewSV("Used_By", looprow), (-1))
                End If
            Next

            loading = 0

        Catch ex As Exception
            Error_Control.err("Asset Adding used_by", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass3 = -1
        Close()
    End Sub

    Private Sub btn_Ok_Click(sender As Object, e As EventArgs) Handles btn_Connect.Click

        ' With nothing selected, PassA keeps whatever value it held before.
        If Available_Members.SelectedIndex > -1 Then
            PassA = CommonClass.ListDesc(Available_Members, (-1))
        End If
        Me.Close()
    End Sub

    Private Sub Available_Members_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Available_Members.MouseDoubleClick
        ' Going through PerformClick reuses the OK handler's selection check.
        btn_Connect.PerformClick()
    End Sub

    Private Sub Available_Members_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_Members.SelectedIndexChanged
        ' OK stays disabled until an entry is selected.
        If Available_Members.SelectedIndex > -1 Then
            btn_Connect.Enabled = True
        Else
            btn_Connect.Enabled = False
        End If
    End Sub

End Class
