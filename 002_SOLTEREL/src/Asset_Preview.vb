Imports System.IO
''' <summary>
''' The full-size picture of an asset that a click on its picture in the asset list opens: PassB is
''' the picture file. Edit opens it in Common_Image_Editor (through Asset_Image_Temp.jpg, as the asset
''' forms do); a saved edit is written back to PassB and pass15 is True on return, so the list shows
''' the new picture.
''' </summary>
Public Class Asset_Preview
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Asset_Preview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Show_Picture()
    End Sub

    Private Sub Show_Picture()
        If Preview_Image.Image IsNot Nothing Then Preview_Image.Image.Dispose()
        Preview_Image.Image = Nothing
        If File.Exists(PassB) Then
            ' Read through a stream so the file stays free to be replaced after an edit.
            Using fs As New FileStream(PassB, FileMode.Open, FileAccess.Read)
                Preview_Image.Image = New Bitmap(Image.FromStream(fs))
            End Using
        End If
    End Sub

    Private Sub Btn_Edit_Click(sender As Object, e As EventArgs) Handles Btn_Edit.Click
        Try
            Dim temp As String = local_setting_path & "Asset_Image_Temp.jpg"
            If File.Exists(temp) Then File.Delete(temp)
            If File.Exists(PassB) Then File.Copy(PassB, temp)
            pass16 = 0
            Common_Image_Editor.ShowDialog()
            If pass16 = -1 And File.Exists(temp) Then
                File.Copy(temp, PassB, True)
                pass15 = True
                Show_Picture()
            End If
        Catch ex As Exception
            err("Asset Preview Edit", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Sub Asset_Preview_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub
End Class
