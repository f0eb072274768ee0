<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Exception_Error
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Exception_Error))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.message = New System.Windows.Forms.TextBox()
        Me.details = New System.Windows.Forms.TextBox()
        Me.btn_Clipboard = New System.Windows.Forms.Button()
        Me.btn_continue = New System.Windows.Forms.Button()
        Me.btn_exit = New System.Windows.Forms.Button()
        Me.btn_report = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(599, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "An error has occurred within Pastoral Care that has stopped the function you wher" & _
    "e performing."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(287, 22)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "The following error message was created..."
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(23, 145)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(345, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "The full error details are as follow..."
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(23, 363)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(600, 60)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'message
        '
        Me.message.ForeColor = System.Drawing.Color.Black
        Me.message.Location = New System.Drawing.Point(26, 73)
        Me.message.Multiline = True
        Me.message.Name = "message"
        Me.message.ReadOnly = True
        Me.message.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.message.Size = New System.Drawing.Size(597, 63)
        Me.message.TabIndex = 4
        '
        'details
        '
        Me.details.ForeColor = System.Drawing.Color.Black
        Me.details.Location = New System.Drawing.Point(26, 168)
        Me.details.Multiline = True
        Me.details.Name = "details"
        Me.details.ReadOnly = True
        Me.details.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.details.Size = New System.Drawing.Size(597, 183)
        Me.details.TabIndex = 5
        '
        'btn_Clipboard
        '
        Me.btn_Clipboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clipboard.Image = CType(resources.GetObject("btn_Clipboard.Image"), System.Drawing.Image)
        Me.btn_Clipboard.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clipboard.Location = New System.Drawing.Point(21, 426)
        Me.btn_Clipboard.Name = "btn_Clipboard"
        Me.btn_Clipboard.Size = New System.Drawing.Size(146, 43)
        Me.btn_Clipboard.TabIndex = 3
        Me.btn_Clipboard.Text = "Clipboard"
        Me.btn_Clipboard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clipboard.UseVisualStyleBackColor = True
        '
        'btn_continue
        '
        Me.btn_continue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_continue.Image = CType(resources.GetObject("btn_continue.Image"), System.Drawing.Image)
        Me.btn_continue.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_continue.Location = New System.Drawing.Point(477, 426)
        Me.btn_continue.Name = "btn_continue"
        Me.btn_continue.Size = New System.Drawing.Size(146, 43)
        Me.btn_continue.TabIndex = 0
        Me.btn_continue.Text = "Continue..."
        Me.btn_continue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_continue.UseVisualStyleBackColor = True
        '
        'btn_exit
        '
        Me.btn_exit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_exit.Image = CType(resources.GetObject("btn_exit.Image"), System.Drawing.Image)
        Me.btn_exit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_exit.Location = New System.Drawing.Point(325, 426)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Size = New System.Drawing.Size(146, 43)
        Me.btn_exit.TabIndex = 1
        Me.btn_exit.Text = "Forced Shutdown"
        Me.btn_exit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_exit.UseVisualStyleBackColor = True
        '
        'btn_report
        '
        Me.btn_report.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_report.Image = CType(resources.GetObject("btn_report.Image"), System.Drawing.Image)
        Me.btn_report.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_report.Location = New System.Drawing.Point(173, 426)
        Me.btn_report.Name = "btn_report"
        Me.btn_report.Size = New System.Drawing.Size(146, 43)
        Me.btn_report.TabIndex = 2
        Me.btn_report.Text = "Export to File"
        Me.btn_report.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_report.UseVisualStyleBackColor = True
        '
        'Exception_Error
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(647, 481)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Clipboard)
        Me.Controls.Add(Me.btn_continue)
        Me.Controls.Add(Me.btn_exit)
        Me.Controls.Add(Me.btn_report)
        Me.Controls.Add(Me.details)
        Me.Controls.Add(Me.message)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Exception_Error"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pastoral Care Exception Error"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents message As TextBox
    Friend WithEvents details As TextBox
    Friend WithEvents btn_report As Button
    Friend WithEvents btn_continue As Button
    Friend WithEvents btn_exit As Button
    Friend WithEvents btn_Clipboard As Button
End Class
