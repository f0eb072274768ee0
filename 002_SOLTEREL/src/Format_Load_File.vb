''' <summary>
''' A dialog that lists saved filter or sort sets and lets the user load or delete one. The caller
''' sets Pass1 first: 1 reads Tbl_fusion_group, 2 reads Tbl_fusion_sort_group, and the Load handler
''' fills the list from that table. Loading sets Pass1 to 0 and returns the entry's id in pass2 and
''' its text in PassA, while Cancel sets Pass1 to 1. These shared values carry the outcome after the
''' form closes, and closing disposes the form.
''' </summary>
Public Class Format_Load_File
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        Pass1 = 1
        Me.Close()
    End Sub
    Private Sub btn_load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click

        If File_To_Load.SelectedIndex = -1 Then
            If pass1 = 1 Then MsgBox("Please Select which filter file you wish to load first", MsgBoxStyle.Information, Pc)
            If pass1 = 2 Then
                MsgBox("Please Select which sort file you wish to load first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
        Else
            ' Pass1 drops to 0 to mark a real choice; pass2 gets the selected entry's stored id
            ' and PassA its displayed text.
            pass1 = 0
            pass2 = CInt(CommonClass.ListItemD(File_To_Load, -1))
            PassA = CommonClass.ListDesc(File_To_Load, -1)
            Me.Close()
        End If
    End Sub

    Private Sub Format_Filters_Load_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub
    Public Sub New()
        ' Scale_Mode_Auto_Set runs before the designer builds the controls and
        ' Scale_Mode_Rescale_Set after it.
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Format_Filters_Load_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim t As Integer
        Try
            ' Clearing the selection leaves SelectedIndex at -1, which both buttons treat as
            ' nothing chosen.
            File_To_Load.ClearSelected()
            If Pass1 = 1 Then
                Me.Text = "Load Filters"
                OpenSV("Tbl_fusion_group")
                ' The loop runs 0 to MaxRowSV inclusive, adding each row's name as text and its id
                ' as item data.
                For t = 0 To MaxRowSV
                    CommonClass.ListBuild(File_To_Load, ViewSV("Fusion_Group", t), ViewSV("Fusion_id", t))
                Next
            End If
            If Pass1 = 2 Then
                Me.Text = "Load Sort"
                OpenSV("Tbl_fusion_sort_group")
                For t = 0 To MaxRowSV
                    CommonClass.ListBuild(File_To_Load, ViewSV("sort_name", t), ViewSV("sort_id", t))

                Next t
            End If
        Catch ex As Exception
            Dim a As String = ""
            ' Failures go to err instead of being rethrown, so the list may stay partly filled.
            err("Filters Load File List", ex, a, 0)
        End Try
    End Sub

    Private Sub Btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Delete.Click
        If File_To_Load.SelectedIndex = -1 Then
            If Pass1 = 1 Then MsgBox("Please Select which filter file that you wish to delete first", MsgBoxStyle.Information, Pc)
            If Pass1 = 2 Then
                MsgBox("Please Select which Sort file that you wish to delete first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
        Else
            Dim Nb As MsgBoxResult
            Nb = MsgBox("Please confirm that you wish to remove this record", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
            If Nb = vbNo Then
                Exit Sub
            End If
            If Pass1 = 1 Then
                ' Val then CLng turn the stored id into a whole number for the WHERE clause, so
                ' only matching rows are deleted and saved.
                OpenSE("SELECT * FROM [tbl_Fusion_Group] WHERE [Fusion_id] =" & CLng(Val(CommonClass.ListItemD(File_To_Load, -1))) & ";")
                DeleteAllRowsSE()
                SaveSE()
            End If
            If Pass1 = 2 Then
                OpenSE("SELECT * FROM [Tbl_fusion_sort_group] WHERE [sort_id] =" & CLng(Val(CommonClass.ListItemD(File_To_Load, -1))) & ";")
                DeleteAllRowsSE()
                SaveSE()
                ' Only sort deletions notify the cloud, and only when Cloud_Active is -1.
                If Cloud_Active = -1 Then
                    Create_Cloud_Format("9☺" & CommonClass.ListItemD(File_To_Load, -1))
                End If
            End If
            ' The list entry is removed after the table rows, keeping the list in step with the
            ' table.
            CommonClass.ListRemove(File_To_Load, -1)
        End If
    End Sub

    Private Sub File_To_Load_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles File_To_Load.DoubleClick
        btn_load_Click(sender, Dummy)
    End Sub

    Private Sub File_To_Load_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles File_To_Load.SelectedIndexChanged

    End Sub
End Class
