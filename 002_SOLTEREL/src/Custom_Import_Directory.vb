' Lists .CsD files from Custom_Report_Path and copies the chosen one into the same folder with a
' .CsR extension. If that .CsR name is taken, the first free suffix from _1 to _1000 is appended,
' and the import stops when all are taken. Double-clicking an entry runs the import.
Imports System.IO
Public Class Custom_Import_Directory

    Private Sub Custom_Import_Directory_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the form also disposes it, so each use needs a new instance.
        Me.Dispose()
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Custom_Import_Directory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Load_File_Names(Available_Records, Custom_Report_Path, "*.CsD")
    End Sub

    Private Sub btn_import_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_import.Click
        If Available_Records.SelectedIndex = -1 Then
            MsgBox("Please select which 'Custom directory' to import into the 'Custom Report' program", MsgBoxStyle.Information, Pc) : Exit Sub
        End If
        Dim file_name = Available_Records.SelectedItem.ToString
        ' file_name may gain a suffix below while original_file keeps the source name; list
        ' entries are bare names, with extensions added here.
        Dim original_file = Available_Records.SelectedItem.ToString
        If File.Exists(Custom_Report_Path & file_name & ".CsR") = True Then
            Dim Found As Integer = 0
            ' With Report.CsR and Report_1.CsR present, for example, the copy becomes
            ' Report_2.CsR.
            For Ctr = 1 To 1000
                If File.Exists(Custom_Report_Path & file_name & "_" & Ctr & ".CsR") = False Then
                    file_name = file_name & "_" & Ctr
                    MsgBox("A file name already exists in 'Custom Reports' as the chosen 'Custom Directory' being imported. The new imported file name will be '" & file_name & "'", MsgBoxStyle.Information, Pc)
                    Found = -1
                    Exit For
                End If
            Next
            ' Found stays 0 only when all 1000 suffixed names exist.
            If Found = 0 Then MsgBox("Unable to import this 'Custom Directory' as the file name already exists in 'Custom Reports'", MsgBoxStyle.Information, Pc) : Exit Sub
        End If
        Dim Previous As String = Custom_Report_Path & original_file & ".CsD"
        Dim Current As String = Custom_Report_Path & file_name & ".CsR"
        ' The source .CsD stays in place, and File.Copy throws if the target has appeared since
        ' the check.
        File.Copy(Previous, Current)
        MsgBox("The Custom Directory " & Available_Records.SelectedItem.ToString & " has been imported into the 'Custom Report' program." & Carriage_R_D & _
        "The imported 'Custom Directory' will now be added to the available 'Custom Reports' list for selection", MsgBoxStyle.Information, Pc)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Available_Records_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Available_Records.DoubleClick
        btn_import.PerformClick()
    End Sub

    Private Sub Available_Records_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_Records.SelectedIndexChanged

    End Sub
End Class
