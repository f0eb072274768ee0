''' <summary>
''' Inserts an empty table of the chosen size at the input position of tx.
''' </summary>
Public Class frmInsertTable
    Inherits System.Windows.Forms.Form

    Public tx As TXTextControl.TextControl
    Friend WithEvents Rows As New NumericUpDown With {.Minimum = 1, .Maximum = 100, .Value = 2, .Location = New Point(100, 12), .Width = 60}
    Friend WithEvents Columns As New NumericUpDown With {.Minimum = 1, .Maximum = 20, .Value = 2, .Location = New Point(100, 42), .Width = 60}
    Friend WithEvents btn_ok As New Button With {.Text = "&OK", .Location = New Point(180, 10), .DialogResult = DialogResult.OK}
    Friend WithEvents btn_cancel As New Button With {.Text = "&Cancel", .Location = New Point(180, 40), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Me.Text = "Insert Table"
        Me.ClientSize = New Size(270, 80)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Controls.AddRange({New Label With {.Text = "Rows", .Location = New Point(12, 14)}, Rows,
                              New Label With {.Text = "Columns", .Location = New Point(12, 44)}, Columns, btn_ok, btn_cancel})
        Me.AcceptButton = btn_ok
        Me.CancelButton = btn_cancel
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        tx.Tables.Add(CInt(Rows.Value), CInt(Columns.Value), 0)
    End Sub
End Class

''' <summary>
''' Creates a hypertext link at the input position of tx, or edits the one the input position is in.
''' pass2 is True when a link was made or changed.
''' </summary>
Public Class Email_Hyperlinks
    Inherits System.Windows.Forms.Form

    Public tx As TXTextControl.TextControl
    Friend WithEvents Link_Text As New TextBox With {.Location = New Point(110, 12), .Width = 300}
    Friend WithEvents Link_Address As New TextBox With {.Location = New Point(110, 42), .Width = 300}
    Friend WithEvents btn_ok As New Button With {.Text = "&OK", .Location = New Point(254, 74)}
    Friend WithEvents btn_cancel As New Button With {.Text = "&Cancel", .Location = New Point(335, 74), .DialogResult = DialogResult.Cancel}
    Dim link As TXTextControl.HypertextLink

    Public Sub New()
        Me.Text = "Hyperlink"
        Me.ClientSize = New Size(424, 108)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Controls.AddRange({New Label With {.Text = "Text to display", .Location = New Point(12, 15), .AutoSize = True}, Link_Text,
                              New Label With {.Text = "Address", .Location = New Point(12, 45), .AutoSize = True}, Link_Address, btn_ok, btn_cancel})
        Me.AcceptButton = btn_ok
        Me.CancelButton = btn_cancel
    End Sub

    Private Sub Email_Hyperlinks_Load(sender As Object, e As EventArgs) Handles Me.Load
        pass2 = False
        link = tx.HypertextLinks.GetItem()
        If link Is Nothing Then
            Link_Text.Text = tx.Selection.Text
        Else
            Link_Text.Text = link.Text
            Link_Address.Text = link.Target
        End If
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        If Len(Trim(Link_Address.Text)) = 0 Then
            MsgBox("Please enter the address of the link", vbInformation, Pc)
            Exit Sub
        End If
        If Len(Link_Text.Text) = 0 Then Link_Text.Text = Link_Address.Text
        If link Is Nothing Then
            tx.Selection.Text = ""
            tx.HypertextLinks.Add(New TXTextControl.HypertextLink(Link_Text.Text, Trim(Link_Address.Text)), -1)
        Else
            link.Target = Trim(Link_Address.Text)
            If link.Text <> Link_Text.Text Then link.Text = Link_Text.Text
        End If
        pass2 = True
        Me.Close()
    End Sub
End Class

''' <summary>
''' Picks an image file to insert into an email: pass1 is True and PassA the file's path when one
''' was chosen, pass1 is 0 on cancel.
''' </summary>
Public Class Email_Image
    Inherits System.Windows.Forms.Form

    Friend WithEvents Picture As New PictureBox With {.Location = New Point(12, 12), .Size = New Size(300, 200), .SizeMode = PictureBoxSizeMode.Zoom, .BorderStyle = BorderStyle.FixedSingle}
    Friend WithEvents btn_browse As New Button With {.Text = "&Browse...", .Location = New Point(12, 222)}
    Friend WithEvents btn_ok As New Button With {.Text = "&OK", .Location = New Point(156, 222), .Enabled = False}
    Friend WithEvents btn_cancel As New Button With {.Text = "&Cancel", .Location = New Point(237, 222)}

    Public Sub New()
        Me.Text = "Insert Image"
        Me.ClientSize = New Size(324, 256)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Controls.AddRange({Picture, btn_browse, btn_ok, btn_cancel})
        Me.CancelButton = btn_cancel
    End Sub

    Private Sub Email_Image_Load(sender As Object, e As EventArgs) Handles Me.Load
        pass1 = 0
        PassA = ""
        Picture.Image = Nothing
        btn_ok.Enabled = False
    End Sub

    Private Sub btn_browse_Click(sender As Object, e As EventArgs) Handles btn_browse.Click
        Dim fileChoose As New OpenFileDialog
        fileChoose.Filter = "Images|*.png;*.jpg;*.jpeg;*.gif;*.bmp"
        fileChoose.InitialDirectory = local_Data_Saving_Folder
        If fileChoose.ShowDialog() = DialogResult.Cancel Then Exit Sub
        PassA = fileChoose.FileName
        Picture.ImageLocation = PassA
        btn_ok.Enabled = True
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        pass1 = True
        Me.Close()
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        pass1 = 0
        Me.Close()
    End Sub
End Class
