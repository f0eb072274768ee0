<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email_Roster
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Project As System.Windows.Forms.CheckedListBox
    Friend WithEvents Duty_label As System.Windows.Forms.Label
    Friend WithEvents Duty As System.Windows.Forms.CheckedListBox
    Friend WithEvents date_label As System.Windows.Forms.Label
    Friend WithEvents start As System.Windows.Forms.ListBox
    Friend WithEvents Finish_label As System.Windows.Forms.Label
    Friend WithEvents Finish As System.Windows.Forms.ListBox
    Friend WithEvents Send_Email As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Subject As System.Windows.Forms.TextBox
    Friend WithEvents ReadReceipt As System.Windows.Forms.CheckBox
    Friend WithEvents Email_Text As TXTextControl.TextControl
    Friend WithEvents btn_Create As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Project = New System.Windows.Forms.CheckedListBox()
        Me.Duty_label = New System.Windows.Forms.Label()
        Me.Duty = New System.Windows.Forms.CheckedListBox()
        Me.date_label = New System.Windows.Forms.Label()
        Me.start = New System.Windows.Forms.ListBox()
        Me.Finish_label = New System.Windows.Forms.Label()
        Me.Finish = New System.Windows.Forms.ListBox()
        Me.Send_Email = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Subject = New System.Windows.Forms.TextBox()
        Me.ReadReceipt = New System.Windows.Forms.CheckBox()
        Me.Email_Text = New TXTextControl.TextControl()
        Me.btn_Create = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        CType(Me.Send_Email, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 9)
        Me.Label3.Size = New System.Drawing.Size(200, 18)
        Me.Label3.Text = "Events"
        '
        'Project
        '
        Me.Project.CheckOnClick = True
        Me.Project.Location = New System.Drawing.Point(12, 30)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(200, 124)
        '
        'Duty_label
        '
        Me.Duty_label.Location = New System.Drawing.Point(222, 9)
        Me.Duty_label.Size = New System.Drawing.Size(220, 18)
        Me.Duty_label.Text = "Duties"
        '
        'Duty
        '
        Me.Duty.CheckOnClick = True
        Me.Duty.Location = New System.Drawing.Point(222, 30)
        Me.Duty.Name = "Duty"
        Me.Duty.Size = New System.Drawing.Size(220, 124)
        '
        'date_label
        '
        Me.date_label.Location = New System.Drawing.Point(452, 9)
        Me.date_label.Size = New System.Drawing.Size(120, 18)
        Me.date_label.Text = "From"
        '
        'start
        '
        Me.start.Location = New System.Drawing.Point(452, 30)
        Me.start.Name = "start"
        Me.start.Size = New System.Drawing.Size(120, 124)
        '
        'Finish_label
        '
        Me.Finish_label.Location = New System.Drawing.Point(582, 9)
        Me.Finish_label.Size = New System.Drawing.Size(120, 18)
        Me.Finish_label.Text = "To"
        '
        'Finish
        '
        Me.Finish.Location = New System.Drawing.Point(582, 30)
        Me.Finish.Name = "Finish"
        Me.Finish.Size = New System.Drawing.Size(120, 124)
        '
        'Send_Email
        '
        Me.Send_Email.AllowUserToAddRows = False
        Me.Send_Email.AllowUserToDeleteRows = False
        Me.Send_Email.Columns.Add(New System.Windows.Forms.DataGridViewCheckBoxColumn() With {.HeaderText = "Send", .Width = 40})
        For Each Header As String In New String() {"Surname", "Given", "Person", "Family", "Roster", "Email", "Type", "Description"}
            Me.Send_Email.Columns.Add(Header, Header)
        Next
        Me.Send_Email.Columns(3).Visible = False
        Me.Send_Email.Columns(4).Visible = False
        Me.Send_Email.Location = New System.Drawing.Point(12, 164)
        Me.Send_Email.Name = "Send_Email"
        Me.Send_Email.RowHeadersVisible = False
        Me.Send_Email.Size = New System.Drawing.Size(690, 160)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 337)
        Me.Label1.Size = New System.Drawing.Size(60, 18)
        Me.Label1.Text = "Subject"
        '
        'Subject
        '
        Me.Subject.Location = New System.Drawing.Point(72, 334)
        Me.Subject.Name = "Subject"
        Me.Subject.Size = New System.Drawing.Size(480, 20)
        '
        'ReadReceipt
        '
        Me.ReadReceipt.Location = New System.Drawing.Point(562, 334)
        Me.ReadReceipt.Name = "ReadReceipt"
        Me.ReadReceipt.Size = New System.Drawing.Size(140, 20)
        Me.ReadReceipt.Text = "Read receipt"
        '
        'Email_Text
        '
        Me.Email_Text.Location = New System.Drawing.Point(12, 364)
        Me.Email_Text.Name = "Email_Text"
        Me.Email_Text.Size = New System.Drawing.Size(690, 200)
        '
        'btn_Create
        '
        Me.btn_Create.Location = New System.Drawing.Point(492, 574)
        Me.btn_Create.Name = "btn_Create"
        Me.btn_Create.Size = New System.Drawing.Size(100, 28)
        Me.btn_Create.Text = "Create Emails"
        '
        'btn_Close
        '
        Me.btn_Close.Location = New System.Drawing.Point(602, 574)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(100, 28)
        Me.btn_Close.Text = "Close"
        '
        'Email_Roster
        '
        Me.ClientSize = New System.Drawing.Size(714, 612)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.Project, Me.Duty_label, Me.Duty, Me.date_label, Me.start, Me.Finish_label, Me.Finish, Me.Send_Email, Me.Label1, Me.Subject, Me.ReadReceipt, Me.Email_Text, Me.btn_Create, Me.btn_Close})
        Me.KeyPreview = True
        Me.Name = "Email_Roster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email Personal Roster"
        CType(Me.Send_Email, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
