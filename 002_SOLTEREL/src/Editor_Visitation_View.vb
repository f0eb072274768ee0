''' <summary>
''' On load, queries tbl_visitation for rows whose Surname_ID equals pass1. It copies each row's
''' date, requester, visitor, pre-comments and comments into the five columns of visitation_list,
''' formatting the date through Date_Short_Time. Closing the form, by button or otherwise, disposes
''' it, and the resize handlers do nothing.
''' </summary>
Public Class Editor_Visitation_View
    Public Sub New()
        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Editor_Visitation_View_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Editor_Visitation_View_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = MainMenu.Icon
        OpenSV("SELECT * FROM [tbl_visitation] WHERE [Surname_ID]=" & pass1 & ";")
        visitation_list.Rows.Clear()
        Change_To_Arial_10_Font(visitation_list)
        ' The bound is inclusive, so ViewSV is read at every index from 0 through MaxRowSV of the
        ' result opened by OpenSV, giving one grid row per index.
        For delindex As Int32 = 0 To MaxRowSV
            Dim idx As Integer = visitation_list.Rows.Add()
            visitation_list.Rows(idx).Cells(0).Value = Date_Short_Time(ViewSV("Date1", delindex))
            visitation_list.Rows(idx).Cells(1).Value = ViewSV("Requested_by", delindex)
            visitation_list.Rows(idx).Cells(2).Value = ViewSV("visitor", delindex)
            visitation_list.Rows(idx).Cells(3).Value = ViewSV("Pre_comments", delindex)
            visitation_list.Rows(idx).Cells(4).Value = ViewSV("Comments", delindex)
        Next
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Editor_Visitation_View_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub
    Private Sub Editor_Visitation_View_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
    End Sub
End Class
