<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Update_Window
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Update_Window))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_download = New System.Windows.Forms.Button()
        Me.btn_ask = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.current_v = New System.Windows.Forms.Label()
        Me.net_v = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(511, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "A new updated version of  Communicator is now available for download."
        '
        'btn_download
        '
        Me.btn_download.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_download.Image = CType(resources.GetObject("btn_download.Image"), System.Drawing.Image)
        Me.btn_download.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_download.Location = New System.Drawing.Point(179, 120)
        Me.btn_download.Name = "btn_download"
        Me.btn_download.Size = New System.Drawing.Size(206, 43)
        Me.btn_download.TabIndex = 0
        Me.btn_download.Text = "Download and Install Now"
        Me.btn_download.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_download.UseVisualStyleBackColor = True
        '
        'btn_ask
        '
        Me.btn_ask.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ask.Image = CType(resources.GetObject("btn_ask.Image"), System.Drawing.Image)
        Me.btn_ask.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ask.Location = New System.Drawing.Point(179, 179)
        Me.btn_ask.Name = "btn_ask"
        Me.btn_ask.Size = New System.Drawing.Size(206, 43)
        Me.btn_ask.TabIndex = 1
        Me.btn_ask.Text = "Ask again later"
        Me.btn_ask.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ask.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(19, 250)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(520, 42)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Updates are an essential service from Harbor Light Outreach to ensure your sof" & _
    "tware is kept at optimum performance, it is highly recommended to install the up" & _
    "date now."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(157, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(165, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Currently Installed Version:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(123, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(199, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Version Available for Download:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'current_v
        '
        Me.current_v.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.current_v.Location = New System.Drawing.Point(328, 56)
        Me.current_v.Name = "current_v"
        Me.current_v.Size = New System.Drawing.Size(165, 16)
        Me.current_v.TabIndex = 6
        '
        'net_v
        '
        Me.net_v.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.net_v.Location = New System.Drawing.Point(328, 83)
        Me.net_v.Name = "net_v"
        Me.net_v.Size = New System.Drawing.Size(165, 16)
        Me.net_v.TabIndex = 7
        '
        'Update_Window
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(550, 304)
        Me.ControlBox = False
        Me.Controls.Add(Me.net_v)
        Me.Controls.Add(Me.current_v)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_ask)
        Me.Controls.Add(Me.btn_download)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Update_Window"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Communicator"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_download As System.Windows.Forms.Button
    Friend WithEvents btn_ask As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents current_v As System.Windows.Forms.Label
    Friend WithEvents net_v As System.Windows.Forms.Label
End Class
