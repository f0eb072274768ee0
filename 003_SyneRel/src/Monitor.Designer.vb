<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Monitor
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Monitor))
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Monitor_Enabled = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Booking_Time = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Email_address_Sendto1 = New System.Windows.Forms.TextBox()
        Me.btn_Email_Test = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Email_message = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Email_address_Sendto4 = New System.Windows.Forms.TextBox()
        Me.Email_address_Sendto3 = New System.Windows.Forms.TextBox()
        Me.Email_address_Sendto2 = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(454, 440)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(112, 43)
        Me.Btn_Close.TabIndex = 8
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Monitor_Enabled
        '
        Me.Monitor_Enabled.AutoSize = True
        Me.Monitor_Enabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Monitor_Enabled.Location = New System.Drawing.Point(26, 12)
        Me.Monitor_Enabled.Name = "Monitor_Enabled"
        Me.Monitor_Enabled.Size = New System.Drawing.Size(135, 20)
        Me.Monitor_Enabled.TabIndex = 0
        Me.Monitor_Enabled.Text = "Enable Monitoring"
        Me.Monitor_Enabled.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(477, 16)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Send an Email of all the changes that have taken place in the previous 24 hours "
        '
        'Booking_Time
        '
        Me.Booking_Time.CustomFormat = "hh:mm tt"
        Me.Booking_Time.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Booking_Time.Location = New System.Drawing.Point(417, 7)
        Me.Booking_Time.Name = "Booking_Time"
        Me.Booking_Time.ShowUpDown = True
        Me.Booking_Time.Size = New System.Drawing.Size(99, 26)
        Me.Booking_Time.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 16)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "to the email address of..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(405, 16)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "When the Cloud Host program is in Run mode and the time reaches"
        '
        'Email_address_Sendto1
        '
        Me.Email_address_Sendto1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_address_Sendto1.Location = New System.Drawing.Point(99, 105)
        Me.Email_address_Sendto1.Name = "Email_address_Sendto1"
        Me.Email_address_Sendto1.Size = New System.Drawing.Size(417, 22)
        Me.Email_address_Sendto1.TabIndex = 2
        '
        'btn_Email_Test
        '
        Me.btn_Email_Test.Enabled = False
        Me.btn_Email_Test.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Email_Test.Image = CType(resources.GetObject("btn_Email_Test.Image"), System.Drawing.Image)
        Me.btn_Email_Test.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Email_Test.Location = New System.Drawing.Point(336, 440)
        Me.btn_Email_Test.Name = "btn_Email_Test"
        Me.btn_Email_Test.Size = New System.Drawing.Size(112, 43)
        Me.btn_Email_Test.TabIndex = 7
        Me.btn_Email_Test.Text = "Test Email"
        Me.btn_Email_Test.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Email_Test.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Email_message)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Email_address_Sendto4)
        Me.Panel1.Controls.Add(Me.Email_address_Sendto3)
        Me.Panel1.Controls.Add(Me.Email_address_Sendto2)
        Me.Panel1.Controls.Add(Me.Email_address_Sendto1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Booking_Time)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(50, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(534, 397)
        Me.Panel1.TabIndex = 209
        '
        'Email_message
        '
        Me.Email_message.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_message.Location = New System.Drawing.Point(37, 253)
        Me.Email_message.MaxLength = 5000
        Me.Email_message.Multiline = True
        Me.Email_message.Name = "Email_message"
        Me.Email_message.Size = New System.Drawing.Size(479, 131)
        Me.Email_message.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(34, 234)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(261, 16)
        Me.Label8.TabIndex = 214
        Me.Label8.Text = "Message to be sent with Monitoring email..."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(34, 192)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 16)
        Me.Label7.TabIndex = 213
        Me.Label7.Text = "Email #4"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(34, 164)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 16)
        Me.Label6.TabIndex = 212
        Me.Label6.Text = "Email #3"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(34, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 16)
        Me.Label5.TabIndex = 211
        Me.Label5.Text = "Email #2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(34, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 16)
        Me.Label4.TabIndex = 210
        Me.Label4.Text = "Email #1"
        '
        'Email_address_Sendto4
        '
        Me.Email_address_Sendto4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_address_Sendto4.Location = New System.Drawing.Point(99, 189)
        Me.Email_address_Sendto4.Name = "Email_address_Sendto4"
        Me.Email_address_Sendto4.Size = New System.Drawing.Size(417, 22)
        Me.Email_address_Sendto4.TabIndex = 5
        '
        'Email_address_Sendto3
        '
        Me.Email_address_Sendto3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_address_Sendto3.Location = New System.Drawing.Point(99, 161)
        Me.Email_address_Sendto3.Name = "Email_address_Sendto3"
        Me.Email_address_Sendto3.Size = New System.Drawing.Size(417, 22)
        Me.Email_address_Sendto3.TabIndex = 4
        '
        'Email_address_Sendto2
        '
        Me.Email_address_Sendto2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_address_Sendto2.Location = New System.Drawing.Point(99, 133)
        Me.Email_address_Sendto2.Name = "Email_address_Sendto2"
        Me.Email_address_Sendto2.Size = New System.Drawing.Size(417, 22)
        Me.Email_address_Sendto2.TabIndex = 3
        '
        'Monitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(578, 492)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn_Email_Test)
        Me.Controls.Add(Me.Monitor_Enabled)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Monitor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pastoral Care Host Monitor"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_Close As Button
    Friend WithEvents Monitor_Enabled As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Booking_Time As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Email_address_Sendto1 As TextBox
    Friend WithEvents btn_Email_Test As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Email_address_Sendto4 As TextBox
    Friend WithEvents Email_address_Sendto3 As TextBox
    Friend WithEvents Email_address_Sendto2 As TextBox
    Friend WithEvents Email_message As TextBox
    Friend WithEvents Label8 As Label
End Class
