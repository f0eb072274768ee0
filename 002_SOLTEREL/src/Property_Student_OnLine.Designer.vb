<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Property_Student_OnLine
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Details_Label = New System.Windows.Forms.Label()
        Me.Preview_image = New System.Windows.Forms.PictureBox()
        Me.Btn_Image = New System.Windows.Forms.Button()
        Me.Medical = New System.Windows.Forms.CheckBox()
        Me.Custody_Alert = New System.Windows.Forms.CheckBox()
        Me.Protection = New System.Windows.Forms.CheckBox()
        Me.Violence = New System.Windows.Forms.CheckBox()
        Me.Label_Notes = New System.Windows.Forms.Label()
        Me.Comments = New System.Windows.Forms.TextBox()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Details_Label
        '
        Me.Details_Label.Location = New System.Drawing.Point(12, 10)
        Me.Details_Label.Name = "Details_Label"
        Me.Details_Label.Size = New System.Drawing.Size(496, 22)
        Me.Details_Label.TabIndex = 0
        Me.Details_Label.Text = ""
        '
        'Preview_image
        '
        Me.Preview_image.Location = New System.Drawing.Point(12, 40)
        Me.Preview_image.Name = "Preview_image"
        Me.Preview_image.Size = New System.Drawing.Size(150, 150)
        Me.Preview_image.TabIndex = 1
        Me.Preview_image.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Preview_image.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Btn_Image
        '
        Me.Btn_Image.Location = New System.Drawing.Point(12, 196)
        Me.Btn_Image.Name = "Btn_Image"
        Me.Btn_Image.Size = New System.Drawing.Size(150, 28)
        Me.Btn_Image.TabIndex = 2
        Me.Btn_Image.Text = "Change Portrait"
        '
        'Medical
        '
        Me.Medical.Location = New System.Drawing.Point(180, 40)
        Me.Medical.Name = "Medical"
        Me.Medical.Size = New System.Drawing.Size(300, 22)
        Me.Medical.TabIndex = 3
        Me.Medical.Text = "Medical Alert"
        '
        'Custody_Alert
        '
        Me.Custody_Alert.Location = New System.Drawing.Point(180, 66)
        Me.Custody_Alert.Name = "Custody_Alert"
        Me.Custody_Alert.Size = New System.Drawing.Size(300, 22)
        Me.Custody_Alert.TabIndex = 4
        Me.Custody_Alert.Text = "Custody Alert"
        '
        'Protection
        '
        Me.Protection.Location = New System.Drawing.Point(180, 92)
        Me.Protection.Name = "Protection"
        Me.Protection.Size = New System.Drawing.Size(300, 22)
        Me.Protection.TabIndex = 5
        Me.Protection.Text = "Child Protection Order"
        '
        'Violence
        '
        Me.Violence.Location = New System.Drawing.Point(180, 118)
        Me.Violence.Name = "Violence"
        Me.Violence.Size = New System.Drawing.Size(300, 22)
        Me.Violence.TabIndex = 6
        Me.Violence.Text = "Family Violence Alert"
        '
        'Label_Notes
        '
        Me.Label_Notes.Location = New System.Drawing.Point(12, 236)
        Me.Label_Notes.Name = "Label_Notes"
        Me.Label_Notes.Size = New System.Drawing.Size(200, 20)
        Me.Label_Notes.TabIndex = 7
        Me.Label_Notes.Text = "Notes"
        '
        'Comments
        '
        Me.Comments.Location = New System.Drawing.Point(12, 258)
        Me.Comments.Name = "Comments"
        Me.Comments.Size = New System.Drawing.Size(496, 110)
        Me.Comments.TabIndex = 8
        Me.Comments.Text = ""
        Me.Comments.Multiline = True
        Me.Comments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(423, 380)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Close.TabIndex = 9
        Me.Btn_Close.Text = "Close"
        '
        'Property_Student_OnLine
        '
        Me.ClientSize = New System.Drawing.Size(520, 420)
        Me.Controls.Add(Me.Details_Label)
        Me.Controls.Add(Me.Preview_image)
        Me.Controls.Add(Me.Btn_Image)
        Me.Controls.Add(Me.Medical)
        Me.Controls.Add(Me.Custody_Alert)
        Me.Controls.Add(Me.Protection)
        Me.Controls.Add(Me.Violence)
        Me.Controls.Add(Me.Label_Notes)
        Me.Controls.Add(Me.Comments)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Property_Student_OnLine"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Student Properties"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Details_Label As System.Windows.Forms.Label
    Friend WithEvents Preview_image As System.Windows.Forms.PictureBox
    Friend WithEvents Btn_Image As System.Windows.Forms.Button
    Friend WithEvents Medical As System.Windows.Forms.CheckBox
    Friend WithEvents Custody_Alert As System.Windows.Forms.CheckBox
    Friend WithEvents Protection As System.Windows.Forms.CheckBox
    Friend WithEvents Violence As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Notes As System.Windows.Forms.Label
    Friend WithEvents Comments As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
