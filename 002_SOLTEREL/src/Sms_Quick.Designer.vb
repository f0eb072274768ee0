<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sms_Quick
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.list_name = New System.Windows.Forms.Label()
        Me.Sms_List = New System.Windows.Forms.DataGridView()
        Me.record_no = New System.Windows.Forms.Label()
        Me.Btn_Send = New System.Windows.Forms.Button()
        Me.Btn_Queue = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        CType(Me.Sms_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.list_name.AutoSize = True
        Me.list_name.Location = New System.Drawing.Point(12, 9)
        Me.list_name.Name = "list_name"
        Me.Sms_List.AllowUserToAddRows = False
        Me.Sms_List.Location = New System.Drawing.Point(12, 30)
        Me.Sms_List.Name = "Sms_List"
        Me.Sms_List.Size = New System.Drawing.Size(560, 360)
        Me.Sms_List.TabIndex = 0
        Me.record_no.AutoSize = True
        Me.record_no.Location = New System.Drawing.Point(12, 400)
        Me.record_no.Name = "record_no"
        Me.Btn_Send.Location = New System.Drawing.Point(230, 400)
        Me.Btn_Send.Name = "Btn_Send"
        Me.Btn_Send.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Send.TabIndex = 1
        Me.Btn_Send.Text = "&Send Now"
        Me.Btn_Queue.Location = New System.Drawing.Point(346, 400)
        Me.Btn_Queue.Name = "Btn_Queue"
        Me.Btn_Queue.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Queue.TabIndex = 2
        Me.Btn_Queue.Text = "&Queue"
        Me.Btn_Close.Location = New System.Drawing.Point(462, 400)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 3
        Me.Btn_Close.Text = "&Close"
        Me.ClientSize = New System.Drawing.Size(584, 455)
        Me.Controls.Add(Me.list_name)
        Me.Controls.Add(Me.Sms_List)
        Me.Controls.Add(Me.record_no)
        Me.Controls.Add(Me.Btn_Send)
        Me.Controls.Add(Me.Btn_Queue)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Sms_Quick"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quick SMS"
        CType(Me.Sms_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents list_name As System.Windows.Forms.Label
    Friend WithEvents Sms_List As System.Windows.Forms.DataGridView
    Friend WithEvents record_no As System.Windows.Forms.Label
    Friend WithEvents Btn_Send As System.Windows.Forms.Button
    Friend WithEvents Btn_Queue As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
