Imports System.IO

''' <summary>
''' Lists the saved email drafts (*.Erc in Email_Path). Retrieve hands the chosen name back in
''' PassA with pass1 = 0; closing sets pass1 = -1.
''' </summary>
Public Class Email_Retrieve
    Inherits System.Windows.Forms.Form
    Friend WithEvents Available_Records As New ListBox
    Friend WithEvents btn_Retrieve As New Button With {.Text = "Retrieve"}
    Friend WithEvents btn_Cancel As New Button With {.Text = "Close", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        Text = "Retrieve Email"
        ClientSize = New Size(320, 260)
        StartPosition = FormStartPosition.CenterParent
        Available_Records.SetBounds(12, 12, 296, 200)
        btn_Retrieve.SetBounds(152, 222, 75, 26)
        btn_Cancel.SetBounds(233, 222, 75, 26)
        Controls.AddRange(New Control() {Available_Records, btn_Retrieve, btn_Cancel})
        CancelButton = btn_Cancel
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Email_Retrieve_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pass1 = -1
        Common_All.Load_File_Names(Available_Records, Email_Path, "*.Erc")
    End Sub

    Private Sub btn_Retrieve_Click(sender As Object, e As EventArgs) Handles btn_Retrieve.Click, Available_Records.DoubleClick
        If Available_Records.SelectedIndex = -1 Then
            MsgBox("Please select which email that you wish to load", vbInformation, Pc)
            Exit Sub
        End If
        pass1 = 0
        PassA = Available_Records.SelectedItem.ToString
        Close()
    End Sub

    Private Sub Email_Retrieve_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
End Class

''' <summary>
''' Shows the report of the emails that failed, as Email_Send wrote it into Email_Error_message.
''' </summary>
Public Class Email_Send_Error
    Inherits System.Windows.Forms.Form
    Friend WithEvents Error_message As New TXTextControl.TextControl With {.EditMode = TXTextControl.EditMode.ReadOnly}
    Friend WithEvents btn_close As New Button With {.Text = "Close", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        Text = "Emails that failed"
        ClientSize = New Size(560, 380)
        StartPosition = FormStartPosition.CenterParent
        Error_message.SetBounds(12, 12, 536, 320)
        btn_close.SetBounds(473, 342, 75, 26)
        Controls.AddRange(New Control() {Error_message, btn_close})
        CancelButton = btn_close
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Email_Send_Error_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Error_message.Load(Email_Error_message, TXTextControl.StringStreamType.HTMLFormat)
    End Sub

    Private Sub Email_Send_Error_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
End Class

''' <summary>
''' Creates a hyperlink at the caret of tx, or edits the one there: its text and address.
''' </summary>
Public Class Email_Hyperlinks
    Inherits System.Windows.Forms.Form
    Public tx As TXTextControl.TextControl
    Friend WithEvents Link_Text As New TextBox
    Friend WithEvents Link_Target As New TextBox
    Friend WithEvents btn_OK As New Button With {.Text = "OK"}
    Friend WithEvents btn_Cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
    Dim link As TXTextControl.HypertextLink

    Public Sub New()
        Text = "Hyperlink"
        ClientSize = New Size(380, 110)
        StartPosition = FormStartPosition.CenterParent
        Dim text_label As New Label With {.Text = "Text", .AutoSize = True, .Location = New Point(12, 15)}
        Dim address_label As New Label With {.Text = "Address", .AutoSize = True, .Location = New Point(12, 45)}
        Link_Text.SetBounds(80, 12, 288, 20)
        Link_Target.SetBounds(80, 42, 288, 20)
        btn_OK.SetBounds(212, 74, 75, 26)
        btn_Cancel.SetBounds(293, 74, 75, 26)
        Controls.AddRange(New Control() {text_label, address_label, Link_Text, Link_Target, btn_OK, btn_Cancel})
        CancelButton = btn_Cancel
    End Sub

    Private Sub Email_Hyperlinks_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        link = tx.HypertextLinks.GetItem()
        If link IsNot Nothing Then
            Link_Text.Text = link.Text : Link_Target.Text = link.Target
        Else
            Link_Text.Text = tx.Selection.Text
        End If
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        If Len(Trim(Link_Text.Text)) = 0 Or Len(Trim(Link_Target.Text)) = 0 Then
            MsgBox("Please enter the text and the address of the hyperlink", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If link Is Nothing Then
            tx.HypertextLinks.Add(New TXTextControl.HypertextLink(Trim(Link_Text.Text), Trim(Link_Target.Text)))
        Else
            link.Target = Trim(Link_Target.Text)
        End If
        Close()
    End Sub
End Class

''' <summary>
''' Asks for the rows and columns of a new table and adds it at the caret of tx.
''' </summary>
Public Class frmInsertTable
    Inherits System.Windows.Forms.Form
    Public tx As TXTextControl.TextControl
    Friend WithEvents Table_Rows As New NumericUpDown With {.Minimum = 1, .Maximum = 100, .Value = 2}
    Friend WithEvents Table_Columns As New NumericUpDown With {.Minimum = 1, .Maximum = 20, .Value = 2}
    Friend WithEvents btn_OK As New Button With {.Text = "OK"}
    Friend WithEvents btn_Cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Insert Table"
        ClientSize = New Size(240, 110)
        StartPosition = FormStartPosition.CenterParent
        Dim rows_label As New Label With {.Text = "Rows", .AutoSize = True, .Location = New Point(12, 15)}
        Dim columns_label As New Label With {.Text = "Columns", .AutoSize = True, .Location = New Point(12, 45)}
        Table_Rows.SetBounds(90, 12, 60, 20)
        Table_Columns.SetBounds(90, 42, 60, 20)
        btn_OK.SetBounds(72, 74, 75, 26)
        btn_Cancel.SetBounds(153, 74, 75, 26)
        Controls.AddRange(New Control() {rows_label, columns_label, Table_Rows, Table_Columns, btn_OK, btn_Cancel})
        CancelButton = btn_Cancel
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        tx.Tables.Add(CInt(Table_Rows.Value), CInt(Table_Columns.Value))
        Close()
    End Sub
End Class

''' <summary>
''' The update check asked for from the main menu: it runs the start-up check at once, whatever
''' the days since the last one, and says so when no newer version is found. It opens no window
''' of its own, since under Mono a dialog that has Update_Window open and closed inside it never
''' closes.
''' </summary>
Public Class Update_Check
    Inherits System.Windows.Forms.Form

    Public Shadows Function ShowDialog() As DialogResult
        Dim auto As Integer = Updates_Auto
        If File.Exists(path & "Update_Last_Check.dat") Then File.Delete(path & "Update_Last_Check.dat")
        If File.Exists(Update_Path & Update_File_Info) Then File.Delete(Update_Path & Update_File_Info)
        Updates_Auto = 1
        pass1 = 0
        Check_For_Update()
        Updates_Auto = auto
        If pass1 = 0 Then
            If File.Exists(Update_Path & Update_File_Info) Then
                MsgBox("You have the latest version of " & Pc, MsgBoxStyle.Information, Pc)
            Else
                MsgBox("Unable to reach the update server, please check your Internet connection", MsgBoxStyle.Information, Pc)
            End If
        End If
        Return DialogResult.OK
    End Function
End Class

''' <summary>
''' Asked at start until answered: the user's name, church and email address for update notices,
''' kept in Update_contact.dat in the local settings folder.
''' </summary>
Public Class Startup_Registration
    Inherits System.Windows.Forms.Form
    Friend WithEvents Contact_Name As New TextBox
    Friend WithEvents Church_Name As New TextBox
    Friend WithEvents Contact_Email As New TextBox
    Friend WithEvents btn_OK As New Button With {.Text = "OK"}
    Friend WithEvents btn_Later As New Button With {.Text = "Later", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Registration"
        ClientSize = New Size(380, 140)
        StartPosition = FormStartPosition.CenterScreen
        Dim y As Integer = 12
        For Each t As TextBox In New TextBox() {Contact_Name, Church_Name, Contact_Email}
            Controls.Add(New Label With {.Text = {"Name", "Church", "Email"}(y \ 30), .AutoSize = True, .Location = New Point(12, y + 3)})
            t.SetBounds(80, y, 288, 20)
            Controls.Add(t)
            y += 30
        Next
        btn_OK.SetBounds(212, 104, 75, 26)
        btn_Later.SetBounds(293, 104, 75, 26)
        Controls.AddRange(New Control() {btn_OK, btn_Later})
        CancelButton = btn_Later
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        If Len(Trim(Contact_Name.Text)) = 0 Or Email_common.Test_Email_Format(Trim(Contact_Email.Text), 0) = 0 Then Exit Sub
        Directory.CreateDirectory(local_setting_path)
        File.WriteAllLines(local_setting_path & "Update_contact.dat", {Trim(Contact_Name.Text), Trim(Church_Name.Text), Trim(Contact_Email.Text)})
        Close()
    End Sub
End Class
