Imports System.Drawing.Imaging
Imports System.IO

''' <summary>
''' The picture editor of the asset, pickup and portrait forms: it works on the picture file
''' local_setting_path &amp; "Asset_Image_Temp.jpg" (the caller may copy the current picture there first), lets a
''' new picture be opened and turned, and on Save writes it back as a JPEG and sets pass16 to -1, which tells
''' the caller to show it. Cancel leaves the file as it was and pass16 at 0.
''' </summary>
Public Class Common_Image_Editor
    Inherits System.Windows.Forms.Form

    Friend WithEvents Picture As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom, .BorderStyle = BorderStyle.FixedSingle}
    Friend WithEvents Tools As New ToolStrip
    Friend WithEvents btn_Open As New ToolStripButton With {.Text = "&Open Picture"}
    Friend WithEvents btn_Rotate_Left As New ToolStripButton With {.Text = "Turn &Left"}
    Friend WithEvents btn_Rotate_Right As New ToolStripButton With {.Text = "Turn &Right"}
    Friend WithEvents btn_Save As New ToolStripButton With {.Text = "&Save"}
    Friend WithEvents btn_Cancel As New ToolStripButton With {.Text = "&Cancel"}

    Private Image_Shown As Bitmap

    Private ReadOnly Property Temp_File As String
        Get
            Return local_setting_path & "Asset_Image_Temp.jpg"
        End Get
    End Property

    Public Sub New()
        Text = "Picture Editor"
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(520, 480)
        Tools.Items.AddRange({btn_Open, btn_Rotate_Left, btn_Rotate_Right, New ToolStripSeparator, btn_Save, btn_Cancel})
        Controls.Add(Picture)
        Controls.Add(Tools)
    End Sub

    Private Sub Common_Image_Editor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pass16 = 0
        ' The portrait manager (image mode 1) names the person's picture file: for one with no picture yet, the temp
        ' file is an older person's, which is not shown.
        Dim current As Boolean = Solterel_Image_Mode <> 1 OrElse File.Exists(Solterel_Current_Image_File)
        Show_Image(If(current AndAlso File.Exists(Temp_File), CType(Gdip_GetImageFromFile(Temp_File), Bitmap), Nothing))
    End Sub

    Private Sub Show_Image(image As Bitmap)
        If Image_Shown IsNot Nothing Then Image_Shown.Dispose()
        Image_Shown = image
        Picture.Image = image
        btn_Rotate_Left.Enabled = image IsNot Nothing
        btn_Rotate_Right.Enabled = image IsNot Nothing
        btn_Save.Enabled = image IsNot Nothing
    End Sub

    Private Sub btn_Open_Click(sender As Object, e As EventArgs) Handles btn_Open.Click
        Using dialog As New OpenFileDialog With {.Filter = "Pictures (*.jpg;*.jpeg;*.png;*.bmp;*.gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif"}
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Try
                Show_Image(CType(Gdip_GetImageFromFile(dialog.FileName), Bitmap))
            Catch ex As Exception
                MsgBox("This file could not be opened as a picture.", MsgBoxStyle.Information, Pc)
            End Try
        End Using
    End Sub

    Private Sub btn_Rotate_Left_Click(sender As Object, e As EventArgs) Handles btn_Rotate_Left.Click
        Image_Shown.RotateFlip(RotateFlipType.Rotate270FlipNone)
        Picture.Image = Image_Shown
        Picture.Invalidate()
    End Sub

    Private Sub btn_Rotate_Right_Click(sender As Object, e As EventArgs) Handles btn_Rotate_Right.Click
        Image_Shown.RotateFlip(RotateFlipType.Rotate90FlipNone)
        Picture.Image = Image_Shown
        Picture.Invalidate()
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        Try
            If File.Exists(Temp_File) Then File.Delete(Temp_File)
            Using target As Stream = File.Create(Temp_File) ' through a stream: GDI+ would take the path's backslashes literally here
                Image_Shown.Save(target, ImageFormat.Jpeg)
            End Using
            pass16 = -1
            Close()
        Catch ex As Exception
            err("Picture Editor Save", ex)
        End Try
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Close()
    End Sub

    Private Sub Common_Image_Editor_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Show_Image(Nothing)
    End Sub
End Class
