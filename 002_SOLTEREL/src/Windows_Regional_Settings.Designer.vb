<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Windows_Regional_Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Windows_Regional_Settings))
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Btn_Set_Region = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(519, 271)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(130, 43)
        Me.Btn_Close.TabIndex = 1
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_Set_Region
        '
        Me.Btn_Set_Region.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Set_Region.Image = CType(resources.GetObject("Btn_Set_Region.Image"), System.Drawing.Image)
        Me.Btn_Set_Region.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Set_Region.Location = New System.Drawing.Point(383, 271)
        Me.Btn_Set_Region.Name = "Btn_Set_Region"
        Me.Btn_Set_Region.Size = New System.Drawing.Size(130, 43)
        Me.Btn_Set_Region.TabIndex = 0
        Me.Btn_Set_Region.Text = "&Open Region"
        Me.Btn_Set_Region.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Set_Region.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(474, 24)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Windows has an issue with its Regional Settings..."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(72, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(583, 42)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Currently Windows has the Regional settings set so that the Country is United Sta" & _
    "tes and the Date format is Australian."
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(72, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(583, 42)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "This conflict of settings causes a bug in Windows which reports back to Pastoral " & _
    "Care Venue Booking program all the starting times for bookings you make to be at " & _
    "12:00am"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(72, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(583, 41)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "The solution is to open the Windows Regional panell by pressing the 'Open Region'" & _
    " button below and then select from the drop down country list which country you a" & _
    "re running this workstation in."
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(72, 179)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(583, 42)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Once you select the correct country the date and time formats will be automatical" & _
    "ly selected for your country."
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(72, 226)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(583, 42)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "After making these changes to Windows exit Pastoral Care and then re-enter for th" & _
    "e new Windows settings to be picked up by Pastoral Care."
        '
        'Windows_Regional_Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(661, 326)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_Set_Region)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Windows_Regional_Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Windows Regional Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Btn_Set_Region As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
