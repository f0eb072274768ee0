''' <summary>
''' Lists the .CsD or .CsR files found in Custom_Report_Export_Path and copies each ticked one into
''' Custom_Report_Path under a new numbered name. Load sets load_mode from pass2, shows the Dr or rp
''' control for that mode and fills Export_list with the file names less their extensions. The
''' import click rebuilds each path from the list text, picks the first free numeric suffix and
''' copies, then closes the form; any exception stops the remaining copies and is reported through
''' Error_Control.err.
''' </summary>
Public Class Custom_Import
    Private load_mode As Integer
    Private Sub Custom_Import_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Public Sub New()

        Common_Scaling.Scale_Mode_Auto_Set(Me)

        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Custom_Import_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        load_mode = pass2
        Dim import_mode As String
        If load_mode = 1 Then
            import_mode = "*.CsD"
            Dr.Visible = True
        Else
            import_mode = "*.CsR"
            rp.Visible = True
        End If
        Dim d As New IO.DirectoryInfo(Custom_Report_Export_Path)
        Dim f1 As String
        Dim F As IO.FileInfo
        Dim files As IO.FileInfo() = d.GetFiles(import_mode)
        For Each F In files
            ' The length less four drops the four-character extension, so "Sales.CsR" (length 9)
            ' is passed with 5, giving the list text "Sales".
            f1 = CommonFunction.Left1(F.Name, Len(F.Name) - 4)
            Export_list.Items.Add(f1)
        Next
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Btn_File_import_Click(sender As Object, e As EventArgs) Handles Btn_File_import.Click
        Dim to_file, from_file As String
        Try
            to_file = ""
            from_file = ""
            For Each item As Object In Export_list.CheckedItems
                Dim y As Integer
                y = Export_list.Items().IndexOf(item)
                If load_mode = 1 Then
                    ' Tries Name_1, Name_2 and onward and stops at the first name that does not
                    ' exist: with Sales_1.CsD and Sales_2.CsD present, from_file ends as
                    ' Sales_3.CsD. If all 10000 exist, the last name is kept and the copy raises
                    ' because it does not overwrite.
                    For f1 As Integer = 1 To 10000
                        from_file = Custom_Report_Path & Export_list.Items(y).ToString & "_" & f1 & ".CsD"
                        to_file = Custom_Report_Export_Path & Export_list.Items(y).ToString & ".CsD"
                        If Not IO.File.Exists(from_file) Then
                            Exit For
                        End If
                    Next

                Else
                    For f1 As Integer = 1 To 10000
                        from_file = Custom_Report_Path & Export_list.Items(y).ToString & "_" & f1 & ".CsR"
                        to_file = Custom_Report_Export_Path & Export_list.Items(y).ToString & ".CsR"
                        If Not IO.File.Exists(from_file) Then
                            Exit For
                        End If
                    Next
                End If

                ' to_file is the source in the export folder and from_file is the new numbered
                ' destination in Custom_Report_Path.
                IO.File.Copy(to_file, from_file)

            Next
            Me.Close()
        Catch ex As Exception
            Call Error_Control.err("Custom Load Template Duplicates", ex, "", 0)
        End Try

    End Sub
End Class
