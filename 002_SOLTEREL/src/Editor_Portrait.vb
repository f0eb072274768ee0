Imports System.IO
''' <summary>
''' The Portrait window of the family editor: Family_list holds, as the editor loads it, the three
''' family portraits and each member (ItemData4: shown text, id, name, picture file). The chosen
''' picture is shown; Image edits it in Common_Image_Editor (through Asset_Image_Temp.jpg) and saves
''' it to its file, Delete removes it. pass14 holds the family's Surname_Id for the cloud copy, as in
''' Portrait_Manager.
''' </summary>
Public Class Editor_Portrait
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Editor_Portrait_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Portraits - " & PassB
        Change_To_Arial_10_Font(Family_list)
        If Family_list.Items.Count > 0 Then Family_list.SelectedIndex = 0
    End Sub

    Private Function Picture_File() As String
        Return If(Family_list.SelectedIndex = -1, "", CStr(ListItemD8(Family_list, 3)))
    End Function

    Private Sub Family_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Family_list.SelectedIndexChanged
        If Preview_image.Image IsNot Nothing Then Preview_image.Image.Dispose()
        Preview_image.Image = Nothing
        If File.Exists(Picture_File) Then load_Asset_Image(Preview_image, Picture_File)
        btn_delete.Enabled = File.Exists(Picture_File)
    End Sub

    ''' <summary>The list text carries " (Exists)" while the picture file is there.</summary>
    Private Sub Update_Item()
        Dim i As Integer = Family_list.SelectedIndex
        Dim item As ItemData4 = Family_list.Items(i)
        item.Description = item.Value2 & If(File.Exists(item.Value3), " (Exists)", "")
        Family_list.Items(i) = item
        Family_list_SelectedIndexChanged(Family_list, EventArgs.Empty)
    End Sub

    Private Sub Btn_Image_Click(sender As Object, e As EventArgs) Handles Btn_Image.Click
        Dim folder As String = Picture_File()
        If folder = "" Then Exit Sub
        Try
            Dim temp As String = local_setting_path & "Asset_Image_Temp.jpg"
            If File.Exists(temp) Then File.Delete(temp)
            If File.Exists(folder) Then File.Copy(folder, temp)
            pass16 = 0
            Common_Image_Editor.ShowDialog()
            If pass16 = -1 And File.Exists(temp) Then
                File.Copy(temp, folder, True)
                If Cloud_Active = True Then
                    Cloud_Porait_Change_Update()
                    Using pm As New Portrait_Manager
                        pm.Save_Cloud_Image_File(folder)
                    End Using
                End If
                Update_Item()
            End If
        Catch ex As Exception
            err("Editor Portrait Add image", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click
        Dim folder As String = Picture_File()
        If Not File.Exists(folder) Then Exit Sub
        If MsgBox("Please confirm that you wish to remove this portrait", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then Exit Sub
        Try
            If Preview_image.Image IsNot Nothing Then Preview_image.Image.Dispose()
            Preview_image.Image = Nothing
            File.Delete(folder)
            Cloud_Family_ID = pass14
            SOLTEREL_Delete_Cloud_Image_File(folder)
            Update_Item()
        Catch ex As Exception
            err("Editor Portrait Delete Image", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Sub Editor_Portrait_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub
End Class
