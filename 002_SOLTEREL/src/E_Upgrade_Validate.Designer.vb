<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class E_Upgrade_Validate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(E_Upgrade_Validate))
        Me.btn_Return = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btn_folder = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'btn_Return
        '
        Me.btn_Return.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Return.Image = CType(resources.GetObject("btn_Return.Image"), System.Drawing.Image)
        Me.btn_Return.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Return.Location = New System.Drawing.Point(25, 356)
        Me.btn_Return.Name = "btn_Return"
        Me.btn_Return.Size = New System.Drawing.Size(107, 58)
        Me.btn_Return.TabIndex = 1
        Me.btn_Return.Text = "Back"
        Me.btn_Return.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Return.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(604, 204)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Btn_folder
        '
        Me.Btn_folder.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_folder.Image = CType(resources.GetObject("Btn_folder.Image"), System.Drawing.Image)
        Me.Btn_folder.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_folder.Location = New System.Drawing.Point(165, 233)
        Me.Btn_folder.Name = "Btn_folder"
        Me.Btn_folder.Size = New System.Drawing.Size(306, 58)
        Me.Btn_folder.TabIndex = 0
        Me.Btn_folder.Text = "Path to Data Folder for Validation"
        Me.Btn_folder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_folder.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(22, 307)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(595, 45)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "The default data folder for Pastoral Care 12 is C:\Pastoral_Care_Data\Pastoral_Car" & _
    "e_12_Data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The default data folder for Pastoral" & _
    " Care 13 is C:\Pastoral_Care_Data\Pastoral_Care_13_Data"
        '
        'E_Upgrade_Validate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(629, 423)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Btn_folder)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_Return)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "E_Upgrade_Validate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Upgrade Edition"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Return As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Btn_folder As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
