''' <summary>
''' File Clearance (Setup menu, security area 18, refused to Cloud guests by MainMenu): removes every
''' record of the ticked history areas from the church's family database, after a confirmation.
''' </summary>
Public Class Clearance
    Private ReadOnly Area_Table() As String = {"tbl_email_history", "tbl_sms_history", "tbl_group_history", "tbl_visitation_history", "tbl_library_history", "tbl_security_archive"}

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Clearance_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        For Each area As String In New String() {"Email History", "SMS History", "Group History", "Visitation History", "Library Loan History", "Security Entry Archive"}
            Areas.Items.Add(area)
        Next
    End Sub

    Private Sub Btn_Clear_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Clear.Click
        If Areas.CheckedIndices.Count = 0 Then
            MsgBox("Please tick the areas to clear.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If MsgBox("Please confirm that every record of the ticked areas is to be removed. This cannot be undone; a backup first is recommended.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
        Try
            CursorBusy()
            For Each index As Integer In Areas.CheckedIndices
                OpenSE(Area_Table(index))
                DeleteAllRowsSE()
                SaveSE()
            Next
            Cloud_Main_Db_Update()
            CursorFree()
            MsgBox("The ticked areas have been cleared.", MsgBoxStyle.Information, Pc)
            Me.Close()
        Catch ex As Exception
            CursorFree()
            err("File Clearance", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Clearance_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
End Class
