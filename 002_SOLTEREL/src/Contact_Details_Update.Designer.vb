<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Contact_Details_Update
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
        Me.Label_Mobile_Phone = New System.Windows.Forms.Label()
        Me.Mobile_Phone = New System.Windows.Forms.TextBox()
        Me.Label_Personal_Email = New System.Windows.Forms.Label()
        Me.Personal_Email = New System.Windows.Forms.TextBox()
        Me.Label_Business_Phone = New System.Windows.Forms.Label()
        Me.Business_Phone = New System.Windows.Forms.TextBox()
        Me.Label_Business_Email = New System.Windows.Forms.Label()
        Me.Business_Email = New System.Windows.Forms.TextBox()
        Me.Label_family_Mobile = New System.Windows.Forms.Label()
        Me.family_Mobile = New System.Windows.Forms.TextBox()
        Me.Label_phone = New System.Windows.Forms.Label()
        Me.phone = New System.Windows.Forms.TextBox()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_Mobile_Phone
        '
        Me.Label_Mobile_Phone.Location = New System.Drawing.Point(12, 14)
        Me.Label_Mobile_Phone.Name = "Label_Mobile_Phone"
        Me.Label_Mobile_Phone.Size = New System.Drawing.Size(130, 22)
        Me.Label_Mobile_Phone.TabIndex = 0
        Me.Label_Mobile_Phone.Text = "Personal Mobile"
        '
        'Mobile_Phone
        '
        Me.Mobile_Phone.Location = New System.Drawing.Point(150, 12)
        Me.Mobile_Phone.Name = "Mobile_Phone"
        Me.Mobile_Phone.Size = New System.Drawing.Size(300, 22)
        Me.Mobile_Phone.TabIndex = 1
        Me.Mobile_Phone.Text = ""
        '
        'Label_Personal_Email
        '
        Me.Label_Personal_Email.Location = New System.Drawing.Point(12, 46)
        Me.Label_Personal_Email.Name = "Label_Personal_Email"
        Me.Label_Personal_Email.Size = New System.Drawing.Size(130, 22)
        Me.Label_Personal_Email.TabIndex = 2
        Me.Label_Personal_Email.Text = "Personal Email"
        '
        'Personal_Email
        '
        Me.Personal_Email.Location = New System.Drawing.Point(150, 44)
        Me.Personal_Email.Name = "Personal_Email"
        Me.Personal_Email.Size = New System.Drawing.Size(300, 22)
        Me.Personal_Email.TabIndex = 3
        Me.Personal_Email.Text = ""
        '
        'Label_Business_Phone
        '
        Me.Label_Business_Phone.Location = New System.Drawing.Point(12, 78)
        Me.Label_Business_Phone.Name = "Label_Business_Phone"
        Me.Label_Business_Phone.Size = New System.Drawing.Size(130, 22)
        Me.Label_Business_Phone.TabIndex = 4
        Me.Label_Business_Phone.Text = "Business Phone"
        '
        'Business_Phone
        '
        Me.Business_Phone.Location = New System.Drawing.Point(150, 76)
        Me.Business_Phone.Name = "Business_Phone"
        Me.Business_Phone.Size = New System.Drawing.Size(300, 22)
        Me.Business_Phone.TabIndex = 5
        Me.Business_Phone.Text = ""
        '
        'Label_Business_Email
        '
        Me.Label_Business_Email.Location = New System.Drawing.Point(12, 110)
        Me.Label_Business_Email.Name = "Label_Business_Email"
        Me.Label_Business_Email.Size = New System.Drawing.Size(130, 22)
        Me.Label_Business_Email.TabIndex = 6
        Me.Label_Business_Email.Text = "Business Email"
        '
        'Business_Email
        '
        Me.Business_Email.Location = New System.Drawing.Point(150, 108)
        Me.Business_Email.Name = "Business_Email"
        Me.Business_Email.Size = New System.Drawing.Size(300, 22)
        Me.Business_Email.TabIndex = 7
        Me.Business_Email.Text = ""
        '
        'Label_family_Mobile
        '
        Me.Label_family_Mobile.Location = New System.Drawing.Point(12, 142)
        Me.Label_family_Mobile.Name = "Label_family_Mobile"
        Me.Label_family_Mobile.Size = New System.Drawing.Size(130, 22)
        Me.Label_family_Mobile.TabIndex = 8
        Me.Label_family_Mobile.Text = "Family Mobile"
        '
        'family_Mobile
        '
        Me.family_Mobile.Location = New System.Drawing.Point(150, 140)
        Me.family_Mobile.Name = "family_Mobile"
        Me.family_Mobile.Size = New System.Drawing.Size(300, 22)
        Me.family_Mobile.TabIndex = 9
        Me.family_Mobile.Text = ""
        '
        'Label_phone
        '
        Me.Label_phone.Location = New System.Drawing.Point(12, 174)
        Me.Label_phone.Name = "Label_phone"
        Me.Label_phone.Size = New System.Drawing.Size(130, 22)
        Me.Label_phone.TabIndex = 10
        Me.Label_phone.Text = "Family Phone"
        '
        'phone
        '
        Me.phone.Location = New System.Drawing.Point(150, 172)
        Me.phone.Name = "phone"
        Me.phone.Size = New System.Drawing.Size(300, 22)
        Me.phone.TabIndex = 11
        Me.phone.Text = ""
        '
        'btn_Save
        '
        Me.btn_Save.Location = New System.Drawing.Point(271, 220)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(85, 28)
        Me.btn_Save.TabIndex = 12
        Me.btn_Save.Text = "Save"
        '
        'Btn_Close
        '
        Me.Btn_Close.Location = New System.Drawing.Point(365, 220)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(85, 28)
        Me.Btn_Close.TabIndex = 13
        Me.Btn_Close.Text = "Close"
        '
        'Contact_Details_Update
        '
        Me.ClientSize = New System.Drawing.Size(470, 260)
        Me.Controls.Add(Me.Label_Mobile_Phone)
        Me.Controls.Add(Me.Mobile_Phone)
        Me.Controls.Add(Me.Label_Personal_Email)
        Me.Controls.Add(Me.Personal_Email)
        Me.Controls.Add(Me.Label_Business_Phone)
        Me.Controls.Add(Me.Business_Phone)
        Me.Controls.Add(Me.Label_Business_Email)
        Me.Controls.Add(Me.Business_Email)
        Me.Controls.Add(Me.Label_family_Mobile)
        Me.Controls.Add(Me.family_Mobile)
        Me.Controls.Add(Me.Label_phone)
        Me.Controls.Add(Me.phone)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Contact_Details_Update"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Contact Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label_Mobile_Phone As System.Windows.Forms.Label
    Friend WithEvents Mobile_Phone As System.Windows.Forms.TextBox
    Friend WithEvents Label_Personal_Email As System.Windows.Forms.Label
    Friend WithEvents Personal_Email As System.Windows.Forms.TextBox
    Friend WithEvents Label_Business_Phone As System.Windows.Forms.Label
    Friend WithEvents Business_Phone As System.Windows.Forms.TextBox
    Friend WithEvents Label_Business_Email As System.Windows.Forms.Label
    Friend WithEvents Business_Email As System.Windows.Forms.TextBox
    Friend WithEvents Label_family_Mobile As System.Windows.Forms.Label
    Friend WithEvents family_Mobile As System.Windows.Forms.TextBox
    Friend WithEvents Label_phone As System.Windows.Forms.Label
    Friend WithEvents phone As System.Windows.Forms.TextBox
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
